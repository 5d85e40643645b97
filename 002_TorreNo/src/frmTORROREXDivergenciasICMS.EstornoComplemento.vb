' Builds and previews a Crystal Reports report of ICMS divergence rows of the estorno or
' complemento kind. It copies every row of the grid dtg into a typed Relatorio.DIVERGENCIAS table,
' mapping optional columns only when the grid has them. It then picks a report class from the
' checked option buttons and fills its formula fields with title, header, column title, caixa
' entrada and competence. The result is shown modally in rptViewer, and all report instances are
' closed and disposed afterwards. Form state it reads includes IND_OPER, the option buttons,
' cmbTipoDocumento, dtpCompetencia, CaixaEntrada and NomeCaixaEntrada.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Public Sub RelDivergenciasEstornoComplemento()
        Dim DtSource As New Relatorio.DIVERGENCIASDataTable
        DtSource.Namespace = "Divergencias"
        Dim cell As Decimal = 0
        ' The loop runs outside the Try below, so a conversion error here, such as CDate or CDec
        ' on an empty or non-numeric cell, propagates to the caller instead of showing the message
        ' box.
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dim DtRow As Relatorio.DIVERGENCIASRow
            DtRow = DtSource.NewRow
            ' With IND_OPER "0", ECF_FAB joins document number and participant code with 20 spaces
            ' between them, so "123" and "P01" give "123", twenty spaces, then "P01"; otherwise it
            ' holds only NUM_DOC.
            If IND_OPER = "0" Then DtRow.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString + Space(20) + dtg.Rows(i).Cells("COD_PART").Value.ToString Else DtRow.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            DtRow.SER = dtg.Rows(i).Cells("SER").Value.ToString
            ' Mid keeps the first three characters, so "1234 Comercio" becomes "123"; a shorter
            ' value is kept whole.
            If dtg.Columns.Contains("Atividade") Then DtRow.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3)
            If dtg.Columns.Contains("Origem Mercadoria") Then DtRow.OrigemMercadoria = dtg.Rows(i).Cells("Origem Mercadoria").Value.ToString
            DtRow.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            DtRow.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString
            DtRow.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
            DtRow.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
            DtRow.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            If dtg.Columns.Contains("DT_E_S") Then DtRow.DT_E_S = Format(CDate(dtg.Rows(i).Cells("DT_E_S").Value.ToString), "dd/MM/yyyy")
            DtRow.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
            DtRow.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
            If dtg.Columns.Contains("C170_CFOP") Then DtRow.C481_CST_COFINS = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
            If dtg.Columns.Contains("XML_CFOP") Then DtRow.XML_CSTCofins = dtg.Rows(i).Cells("XML_CFOP").Value.ToString
            ' XML_CFOP feeds TIPO_E_S only for the estorno-only option on a document type whose
            ' text contains "Entrada".
            If dtg.Columns.Contains("XML_CFOP") And btnSomenteDivergenciaEstorno.Checked And cmbTipoDocumento.Text.Contains("Entrada") Then DtRow.TIPO_E_S = dtg.Rows(i).Cells("XML_CFOP").Value.ToString
            ' In the single-line Else If chain, the XML_CFOPItem branches run only when XML_CFOP
            ' is absent: estorno-only fills TIPO_E_S, otherwise complement fills XML_CSTCofins.
            If dtg.Columns.Contains("XML_CFOP") Then DtRow.C170_CFOP = dtg.Rows(i).Cells("XML_CFOP").Value.ToString Else If dtg.Columns.Contains("XML_CFOPItem") And btnSomenteDivergenciaEstorno.Checked Then DtRow.TIPO_E_S = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString Else If dtg.Columns.Contains("XML_CFOPItem") And btnNecessitamNotaComplementar.Checked Then DtRow.XML_CSTCofins = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString
            ' Runs after the line above, so a present C170_CFOP column overwrites the C170_CFOP
            ' value taken from XML_CFOP.
            If dtg.Columns.Contains("C170_CFOP") Then DtRow.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString Else If dtg.Columns.Contains("XML_CFOPItem") Then DtRow.C170_CFOP = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString
            ' The nested If skips empty cells, leaving the report field unset instead of calling
            ' CDec on "".
            If dtg.Columns.Contains("C170_VL_BC_ICMS") Then If dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString <> "" Then DtRow.C170_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString)
            If dtg.Columns.Contains("C170_ALIQ_ICMS") Then If dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString <> "" Then DtRow.C170_ALIQ_ICMS = CDec(dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString)
            ' Unlike the guarded columns, this one is converted directly, so the cell must hold a
            ' number.
            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") Then DtRow.XML_REDUCAOBASEICMS = CDec(dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString)
            If dtg.Columns.Contains("C170_VL_ICMS") Then If dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString <> "" Then DtRow.C170_VL_ICMS = CDec(dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString)
            If dtg.Columns.Contains("VL_BC_ICMS_CADPROD") Then If dtg.Rows(i).Cells("VL_BC_ICMS_CADPROD").Value.ToString <> "" Then DtRow.VL_BC_ICMS_CADPROD = CDec(dtg.Rows(i).Cells("VL_BC_ICMS_CADPROD").Value.ToString)
            If IND_OPER = "0" Then
                If dtg.Columns.Contains("XMLCST_ICMS") Then DtRow.XMLCST_ICMS = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString
                If dtg.Columns.Contains("CST_ICMS_ESCRIT") Then DtRow.C170_CST_ICMS = dtg.Rows(i).Cells("CST_ICMS_ESCRIT").Value.ToString
                If dtg.Columns.Contains("CADPROD_ICMSREDUCOPEINT") Then DtRow.CADPROD_ICMSREDUCOPEINT = CDec(dtg.Rows(i).Cells("CADPROD_ICMSREDUCOPEINT").Value.ToString)
                If dtg.Columns.Contains("C170_ALIQ_ICMS_CADPROD") Then If dtg.Rows(i).Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString <> "" Then DtRow.C170_ALIQ_ICMS_CADPROD = CDec(dtg.Rows(i).Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString)
                ' Assigned unconditionally after the CST_ICMS_ESCRIT line, so that value never
                ' survives for IND_OPER "0".
                DtRow.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString
            Else
                If dtg.Columns.Contains("AliquotaEfetivaDeReducao") Then DtRow.CADPROD_ICMSREDUCOPEINT = CDec(dtg.Rows(i).Cells("AliquotaEfetivaDeReducao").Value.ToString)
            End If
            ' These assignments run after the IND_OPER branch and override it: XMLCST_ICMS ends as
            ' the C170_CST_ICMS cell, C170_CST_ICMS as CADPROD_CST_ICMS when present, and
            ' C170_ALIQ_ICMS_CADPROD as AliquotaEfetivaUsadaNoCalculo, a column every grid must
            ' have.
            If dtg.Columns.Contains("XMLCST_ICMS") Then DtRow.XML_CSTPis = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString
            DtRow.XMLCST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString
            If dtg.Columns.Contains("CADPROD_CST_ICMS") Then DtRow.C170_CST_ICMS = dtg.Rows(i).Cells("CADPROD_CST_ICMS").Value.ToString
            DtRow.C170_ALIQ_ICMS_CADPROD = CDec(dtg.Rows(i).Cells("AliquotaEfetivaUsadaNoCalculo").Value.ToString)
            If dtg.Columns.Contains("VL_ICMS_CADPROD") Then If dtg.Rows(i).Cells("VL_ICMS_CADPROD").Value.ToString <> "" Then DtRow.VL_ICMS_CADPROD = CDec(dtg.Rows(i).Cells("VL_ICMS_CADPROD").Value.ToString)
            If dtg.Columns.Contains("VL_ESTORNO") Then DtRow.VL_ESTORNO = CDec(dtg.Rows(i).Cells("VL_ESTORNO").Value.ToString)
            If dtg.Columns.Contains("COBRAR_NF_COMPL") Then DtRow.COBRAR_NF_COMPL = dtg.Rows(i).Cells("COBRAR_NF_COMPL").Value.ToString
            If dtg.Columns.Contains("COBRAR_NF_COMPL") Then DtRow.COBRAR_NF_COMPL = dtg.Rows(i).Cells("COBRAR_NF_COMPL").Value.ToString
            If dtg.Columns.Contains("E113") Then
                DtRow.E113 = dtg.Rows(i).Cells("E113").Value.ToString
                ' TotalE113 carries VL_ESTORNO only for rows flagged "S", e.g. E113 "S" with
                ' VL_ESTORNO 15.20 gives 15.20, any other flag gives 0; a grid with E113 must also
                ' have VL_ESTORNO.
                If dtg.Rows(i).Cells("E113").Value.ToString = "S" Then DtRow.TotalE113 = CDec(dtg.Rows(i).Cells("VL_ESTORNO").Value.ToString) Else DtRow.TotalE113 = CDec("0")
            End If
            If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") Then
                Dim CST As String = ""
                Dim BASEDECALCULO As String = ""
                Dim ALIQUOTA As String = ""
                Dim CFOP As String = ""
                ' Replace collapses the two-character sequence ",." into ".", so "1,.5" becomes
                ' "1.5".
                CST = dtg.Rows(i).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString.Trim.Replace(",.", ".")
                BASEDECALCULO = dtg.Rows(i).Cells("CADPROD_VL_BC_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                ALIQUOTA = dtg.Rows(i).Cells("CADPROD_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                If dtg.Columns.Contains("C170_CFOP_Observacao") Then CFOP = dtg.Rows(i).Cells("C170_CFOP_Observacao").Value.ToString.Replace(",.", ".")
                DtRow.CAIXAENTRADA = "CST: " + CST
                DtRow.ConvenioProtocolo = "Base de Calculo: " + BASEDECALCULO
                DtRow.R200_COD_NCM = "Aliquota: " + ALIQUOTA
                DtRow.C470_COD_ITEM = CFOP
                ' Overwrites the COD_MOD copied earlier with the plain concatenation of the four
                ' observation strings, without their labels.
                DtRow.COD_MOD = CST + BASEDECALCULO + ALIQUOTA + CFOP
            End If


            DtSource.Rows.Add(DtRow)    'adiciona ao source
        Next
        'EFETUA PREVIEW NO CRYSTAL
        Try
            ' DtSource is created fresh on each call, so adding it to this new DataSet never meets
            ' a table already owned by another set.
            Dim ds As New DataSet()
            ds.Tables.Add(DtSource)
            Dim mreportClass As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim prev As rptViewer
            Dim reportname As String
            Dim rpt_Estorno As New rpt_Diverge_Estorno
            Dim rpt_Estorno_Agrupado_COM_OBS As New rpt_Diverge_Estorno_Agrupado_COM_OBS
            Dim rpt_EstornoXML_Agrupado_COM_OBS As New rpt_Diverge_EstornoXML_Agrupado_COM_OBS
            Dim rpt_Complemento_Agrupado_COM_OBS As New rpt_Diverge_Complemento_Agrupado_COM_OBS
            Dim rpt_Complemento As New rpt_Diverge_Complemento
            ' Later checks win: EstornoXML over Complemento over Estorno agrupado, with
            ' rpt_Estorno used when none of the three is checked.
            mreportClass = rpt_Estorno
            If btnSomenteDivergenciaEstorno.Checked Then mreportClass = rpt_Estorno_Agrupado_COM_OBS
            If btnNecessitamNotaComplementar.Checked Then mreportClass = rpt_Complemento_Agrupado_COM_OBS
            If btnSomenteDivergenciaEstornoXML.Checked Then mreportClass = rpt_EstornoXML_Agrupado_COM_OBS
            mreportClass.SetDataSource(ds)
            ' Formula texts are wrapped in single quotes because Crystal formula fields take
            ' string literals in that form.
            reportname = "'Vigência de acordo com a data de" & IIf(OptDataDeEmissaoEstorno.Checked = True, " Emissão.'", " Apuração.'")
            If btnSomenteDivergenciaEstornoXML.Checked = True Then
                If OptDataDeEmissaoEstornoXML.Checked = True Then reportname = "'Vigência de acordo com a data de  Emissão.'" Else reportname = "'Vigência de acordo com a data de Data de Apuração.'"
            End If
            mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'1 - Divergências ICMS do Cadastro versus XML - Estorno - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
            mreportClass.DataDefinition.FormulaFields.Item("HEADER").Text = reportname
            mreportClass.DataDefinition.FormulaFields.Item("ColumnTitle").Text = "'ESTORNO'"
            ' The complement option replaces title, header and column title; the exact text
            ' "55-NFe (Saída) ", trailing space included, selects the "versus Escriturado" title
            ' numbered 3.
            If btnNecessitamNotaComplementar.Checked Then
                If cmbTipoDocumento.Text = "55-NFe (Saída) " Then
                    mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'3 - Divergências ICMS do Cadastro versus Escriturado - Necessitam Nota Fiscal Complementar - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
                    reportname = "'Vigência de acordo com a data de" & IIf(OptDataDeEmissaoComplemento.Checked = True, " Emissão.'", " Apuração.'")
                    mreportClass.DataDefinition.FormulaFields.Item("HEADER").Text = reportname
                    mreportClass.DataDefinition.FormulaFields.Item("ColumnTitle").Text = "'COMPLEMENTO'"
                Else
                    mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'2 - Divergências ICMS do Cadastro versus XML - Necessitam Nota Fiscal Complementar - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
                    reportname = "'Vigência de acordo com a data de" & IIf(OptDataDeEmissaoComplemento.Checked = True, " Emissão.'", " Apuração.'")
                    mreportClass.DataDefinition.FormulaFields.Item("HEADER").Text = reportname
                    mreportClass.DataDefinition.FormulaFields.Item("ColumnTitle").Text = "'COMPLEMENTO'"
                End If
            End If
            ' Only the title changes here; the header for this option was already chosen from
            ' OptDataDeEmissaoEstornoXML above.
            If btnSomenteDivergenciaEstornoXML.Checked = True Then
                If OptDataDeEmissaoEstornoXML.Checked = True Then reportname = "'Vigência de acordo com a data de  Emissão.'" Else reportname = "'Vigência de acordo com a data de Data de Apuração.'"
                mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'19 - Divergências ICMS do Cadastro versus XML - Estorno - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
            End If
            ' The title overrides run in order, so a later checked option wins, and the devolução
            ' option is applied last.
            If btnSomenteDivergenciaEstorno.Checked Then
                If cmbTipoDocumento.Text = "55-NFe (Saída) " Then mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'2 - Divergências ICMS do Cadastro versus Escriturado - Estorno - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'" Else mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'1 - Divergências ICMS do Cadastro versus Escrituração - Estorno - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
            End If
            If btnICMSSTEstadual_InterEstadual.Checked Then mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'3 - Divergências ICMS do Cadastro versus XML - Estorno - " & IIf(IND_OPER = "0", "ENTRADA", "SAÍDA") & "'"
            If btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then mreportClass.DataDefinition.FormulaFields.Item("Title").Text = "'22 - NFs de Devolução com ICMS-ST Emissão Própria ( Recusa de Mercadoria) '"
            ' An empty table still produces a report, carrying this message in SubMensagem.
            If DtSource.Rows.Count = 0 Then mreportClass.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            ' For IND_OPER "1" the header is cleared after every other header assignment, so no
            ' vigência text is shown.
            If IND_OPER = "1" Then mreportClass.DataDefinition.FormulaFields.Item("HEADER").Text = "''"
            reportname = "'Vigência de acordo com a data de" & IIf(OptDataDeEmissaoComplemento.Checked = True, " Emissão.'", " Apuração.'")
            ' Apostrophes are stripped from the name so they cannot end the quoted formula literal
            ' early.
            mreportClass.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' Month is padded to two digits, so month 3 gives "03" and the field reads "'03/" plus
            ' the four-digit year.
            mreportClass.DataDefinition.FormulaFields.Item("Competencia").Text = "'" + Format(dtpCompetencia.Value.Month, "00") + "/" + Format(dtpCompetencia.Value.Year, "0000") + "'"
            prev = New rptViewer
            prev.rptDocument = mreportClass
            ' ShowDialog blocks until the viewer closes, so disposal happens only after the user
            ' is done with the preview.
            prev.ShowDialog()
            prev.Dispose()
            ' All five report instances were constructed, so each is closed and disposed whether
            ' it was selected or not.
            For Each rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument In New CrystalDecisions.CrystalReports.Engine.ReportDocument() {rpt_Estorno, rpt_Estorno_Agrupado_COM_OBS, rpt_EstornoXML_Agrupado_COM_OBS, rpt_Complemento_Agrupado_COM_OBS, rpt_Complemento}
                rptDoc.Close()
                rptDoc.Dispose()
            Next
        Catch ex As Exception
            ' Exceptions from report setup or display are shown with their full text instead of
            ' propagating.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

End Class
