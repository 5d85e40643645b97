Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form


#Region "Divergências"
    ''' <summary>
    ''' Builds one report row per grid row and opens the report. The unconditional cells (NUM_DOC,
    ''' SER, Atividade, COD_MOD, COD_PART, R150_PART_NOME, DT_DOC, C170_* and R200_COD_NCM) must
    ''' exist in dtg. The loop runs outside the Try, so a missing column or an unparsable date
    ''' reaches the caller before any report opens.
    ''' </summary>
    Public Sub RelDivergenciasICMSST(ByVal btn As System.Windows.Forms.ToolStripMenuItem)
        Dim titulo As String = ""
        ' Any other button name leaves titulo empty, and the Title formula then prints a blank
        ' title.
        If btn.Name = "btnICMSSTEstadual" Then
            titulo = "Estadual (Entrada)"
        ElseIf btn.Name = "btnICMSSTInterEstadual" Then
            titulo = "InterEstadual (Entrada)"
        ElseIf btn.Name = "btnICMSSTEstadual_InterEstadual" Then
            titulo = "3 - NFs Divergências ICMS ST Estadual / InterEstadual"
        End If


        Dim DIVERGENCIAS As New Relatorio.DIVERGENCIASDataTable
        DIVERGENCIAS.Namespace = "Divergencias"
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dim rowPrint As Relatorio.DIVERGENCIASRow
            rowPrint = DIVERGENCIAS.NewRow
            ' NUM_DOC and COD_PART are joined with 20 spaces into one field, so both appear in a
            ' single report cell.
            rowPrint.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(i).Cells("COD_PART").Value.ToString
            rowPrint.SER = dtg.Rows(i).Cells("SER").Value.ToString
            ' Only the first three characters are kept, in upper case. Mid returns what is there
            ' when the text is shorter, so an empty activity gives an empty field.
            rowPrint.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3).ToUpper
            If dtg.Columns.Contains("Origem Mercadoria") Then rowPrint.OrigemMercadoria = dtg.Rows(i).Cells("Origem Mercadoria").Value.ToString()
            ' When the grid has both origin columns, OrigemICMS wins because it is written last.
            If dtg.Columns.Contains("OrigemICMS") Then rowPrint.OrigemMercadoria = dtg.Rows(i).Cells("OrigemICMS").Value.ToString()
            rowPrint.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            rowPrint.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString
            rowPrint.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
            rowPrint.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
            ' CDate parses with the current culture, so DT_DOC must be a date that culture can
            ' read. A blank cell throws here.
            rowPrint.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            rowPrint.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
            rowPrint.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
            rowPrint.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
            rowPrint.R200_COD_NCM = dtg.Rows(i).Cells("R200_COD_NCM").Value.ToString
            rowPrint.C170_VL_OUT_DA = dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString
            If dtg.Columns.Contains("C170_CST_ICMS") Then rowPrint.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString()
            ' Val only accepts "." as the decimal mark, hence the comma replacement: "12,50"
            ' becomes "12.50", which is 12.5. A value that formats to 0.00, such as 0.004, leaves
            ' the report field blank instead of printing zero. The same rule applies to each
            ' numeric column below.
            If dtg.Columns.Contains("C170_VL_BC_ICMS_ST") And Format(Val(dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.C170_VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_VL_ICMS_ST") And Format(Val(dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.C170_VL_ICMS_ST = dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_ALIQ_ICMS") And Format(Val(dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.C170_ALIQ_ICMS = dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString()
            If dtg.Columns.Contains("IVA_XML") And Format(Val(dtg.Rows(i).Cells("IVA_XML").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.IVA_XML = dtg.Rows(i).Cells("IVA_XML").Value.ToString
            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") And Format(Val(dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString
            If dtg.Columns.Contains("VL_BC_ICMS_ST_CADPROD") And Format(Val(dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.VL_BC_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("VL_ICMS_ST_CADPROD") And Format(Val(dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.VL_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("ICMSAliqOpeInt_CADPROD") And Format(Val(dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.ICMSAliqOpeInt_CADPROD = dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString()

            ' The adjusted import margin is printed only for the two interstate variants. The
            ' in-state report never gets it.
            If btn.Name = "btnICMSSTInterEstadual" Or btn.Name = "btnICMSSTEstadual_InterEstadual" Then
                If dtg.Columns.Contains("IVAAjustadoImp_CADPROD") And Format(Val(dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.IVAAjustadoImp_CADPROD = dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString()
            End If

            If dtg.Columns.Contains("IVAOpeInt_CADPROD") And Format(Val(dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.IVAOpeInt_CADPROD = dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString()

            If dtg.Columns.Contains("IVAAjustado_CADPROD") And Format(Val(dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.IVAAjustado_CADPROD = dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString()

            If dtg.Columns.Contains("ICMSReducOpeInt_CADPROD") And Format(Val(dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.CADPROD_ICMSREDUCOPEINT = dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString()

            If dtg.Columns.Contains("DIFERENCA") And Format(Val(dtg.Rows(i).Cells("DIFERENCA").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.DIF_VL_ICMS_ST = dtg.Rows(i).Cells("DIFERENCA").Value.ToString()
            If dtg.Columns.Contains("ICMSValorPauta") And Format(Val(dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then rowPrint.ICMSValorPauta = dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString()

            If dtg.Columns.Contains("ConvenioProtocolo") Then rowPrint.ConvenioProtocolo = dtg.Rows(i).Cells("ConvenioProtocolo").Value.ToString()

            If dtg.Columns.Contains("E210") Then rowPrint.E113 = dtg.Rows(i).Cells("E210").Value.ToString()

            If dtg.Columns.Contains("XML_CFOPItem") Then rowPrint.C481_CST_PIS = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString()

            If dtg.Columns.Contains("XMLCST_ICMS") Then rowPrint.C481_CST_COFINS = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString()

            If dtg.Columns.Contains("C170_VL_OUT_DA") Then rowPrint.C170_VL_OUT_DA = dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString()

            If dtg.Columns.Contains("VBIP_Observacao") Then
                rowPrint.C170_CST_COFINS = dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString() & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString()
                ' The ICMS own-base note is printed only when it has non-blank text, so empty
                ' observations leave the field empty rather than showing a bare label.
                If dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString().Trim().Length > 0 Then
                    ' Each ",." in the note becomes "." before printing.
                    rowPrint.CSTPisSaida = "Base de Calculo ICMS Proprio: " & dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString().Replace(",.", ".")
                    ' This exact text is printed as-is, replacing the prefixed version set just
                    ' above. The comparison is exact, so any change to the wording on the
                    ' producing side stops this match.
                    If dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString() = "Esse cálculo está sendo realizado de acordo com a formula do Rio de Janeiro para CFOP 2406 e 2407 (Uso Consumo e Ativo)" Then
                        rowPrint.CSTPisSaida = dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString()
                    End If
                End If
            End If

            If dtg.Columns.Contains("IOP_Observacao") Then
                If dtg.Rows(i).Cells("IOP_Observacao").Value.ToString().Trim().Length > 0 Then
                    rowPrint.XML_CSTCofins = "Alíquota ICMS Proprio: " & dtg.Rows(i).Cells("IOP_Observacao").Value.ToString().Replace(",.", ".")
                End If
            End If

            If dtg.Columns.Contains("VBIST_Observacao") Then
                If dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString().Trim().Length > 0 Then
                    rowPrint.CSTCofinsSaida = "Base de Calculo ICMS ST: " & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString().Replace(",.", ".")
                End If
            End If

            If dtg.Columns.Contains("VR_Observacao") Then
                If dtg.Rows(i).Cells("VR_Observacao").Value.ToString().Trim().Length > 0 Then
                    rowPrint.CAIXAENTRADA = "Aliquota ICMS ST: " & dtg.Rows(i).Cells("VR_Observacao").Value.ToString().Replace(",.", ".")
                End If
            End If
            ' Rows are added in grid order. Any sorting or filtering already applied in dtg
            ' carries into the report.
            DIVERGENCIAS.Rows.Add(rowPrint)
        Next

        Try
            Dim dtsImpDivergencia As New DataSet

            ' The DataSet is new on each call, so the table has no other owner when it is added.
            dtsImpDivergencia.Tables.Add(DIVERGENCIAS)

            Dim rpt As New ReportClass
            Dim rptDiverge_XML_ICMS_ST As New rpt_Diverge_XML_ICMS_ST
            Dim rptDiverge_XML_ICMS_ST_InterEstadual As New rpt_Diverge_XML_ICMS_ST_InterEstadual
            Dim rptDiverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS_2 As New TORROREXFuncoes.rpt_Diverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS

            ' Every button except btnICMSSTEstadual, including the combined one, uses the grouped
            ' interstate report with observations.
            If btn.Name <> "btnICMSSTEstadual" Then
                rpt = rptDiverge_XML_ICMS_ST_InterEstadual
                rpt = rptDiverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS_2
            Else
                rpt = rptDiverge_XML_ICMS_ST
            End If

            rpt.SetDataSource(dtsImpDivergencia)
            ' Formula text is a Crystal string literal wrapped in single quotes. The values placed
            ' inside must not contain a single quote, or the formula breaks.
            rpt.DataDefinition.FormulaFields("Title").Text = "'" & titulo & "'"

            ' An empty grid still opens the report, showing only this message. The HEADER note is
            ' then skipped even for the combined button.
            If DIVERGENCIAS.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'" & "Não Houve Informação para Impressão" & "'"
            ElseIf btn.Name = "btnICMSSTEstadual_InterEstadual" Then
                ' The closing quote of the literal sits inside the IIf strings. A checked emission
                ' option prints "Emissão", otherwise "Apuração".
                rpt.DataDefinition.FormulaFields("HEADER").Text = "'" & "Vigência de acordo com a data de" & IIf(OptICMSSTEstadualInterEmissao.Checked, " Emissão.'", " Apuração.'")
            End If

            With rpt.DataDefinition.FormulaFields("CaixaEntrada")
                ' The mailbox is printed as "code (name)". Both public fields must be set before
                ' calling, or the parentheses print empty.
                .Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            End With

            With rpt.DataDefinition.FormulaFields("Competencia")
                ' The period is MM/yyyy. Month 3 prints as "03", and the year is padded to four
                ' digits.
                .Text = "'" & Format(CInt(dtpCompetencia.Value.Month), "00") & "/" & Format(CInt(dtpCompetencia.Value.Year), "0000") & "'"
            End With


            Dim T As New rptViewer
            T.rptDocument = rpt
            ' ShowDialog blocks until the viewer closes, so this screen waits for the user.
            T.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the outgoing variant. Unlike the incoming one, numeric columns are copied without the
    ''' zero check, so zeros print as they come from the grid.
    ''' </summary>
    Public Sub RelDivergenciasICMSSTSaida(ByVal btn As System.Windows.Forms.ToolStripMenuItem)

        ' btnICMSSTEstadual titles the report as in-state/interstate. Any other button titles it
        ' as interstate only.
        Dim titulo As String = "4 - ICMS ST do cadastro versus XML " & IIf(btn.Name = "btnICMSSTEstadual", "Estadual/Interestadual (Saída)", "InterEstadual (Saída)")

        Dim DIVERGENCIAS As New Relatorio.DIVERGENCIASDataTable
        DIVERGENCIAS.Namespace = "Divergencias"
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dim rowPrint As Relatorio.DIVERGENCIASRow
            rowPrint = DIVERGENCIAS.NewRow
            rowPrint.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            rowPrint.SER = dtg.Rows(i).Cells("SER").Value.ToString
            rowPrint.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3).ToUpper
            ' Here "Origem Mercadoria" is read without a column check, so the grid must have it.
            rowPrint.OrigemMercadoria = dtg.Rows(i).Cells("Origem Mercadoria").Value.ToString()
            rowPrint.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            rowPrint.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString
            rowPrint.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
            rowPrint.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
            rowPrint.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            rowPrint.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
            rowPrint.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
            rowPrint.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
            rowPrint.R200_COD_NCM = dtg.Rows(i).Cells("R200_COD_NCM").Value.ToString
            rowPrint.C170_VL_OUT_DA = dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString
            If dtg.Columns.Contains("C170_CST_ICMS") Then rowPrint.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString()
            If dtg.Columns.Contains("C170_VL_BC_ICMS_ST") Then rowPrint.C170_VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_VL_ICMS_ST") Then rowPrint.C170_VL_ICMS_ST = dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_ALIQ_ICMS") Then rowPrint.C170_ALIQ_ICMS = dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString()
            If dtg.Columns.Contains("IVA_XML") Then rowPrint.IVA_XML = dtg.Rows(i).Cells("IVA_XML").Value.ToString
            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") Then rowPrint.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString
            If dtg.Columns.Contains("VL_BC_ICMS_ST_CADPROD") Then rowPrint.VL_BC_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("VL_ICMS_ST_CADPROD") Then rowPrint.VL_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("ICMSAliqOpeInt_CADPROD") Then rowPrint.ICMSAliqOpeInt_CADPROD = dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAAjustadoImp_CADPROD") Then rowPrint.IVAAjustadoImp_CADPROD = dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAOpeInt_CADPROD") Then rowPrint.IVAOpeInt_CADPROD = dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAAjustado_CADPROD") Then rowPrint.IVAAjustado_CADPROD = dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString()
            If dtg.Columns.Contains("ICMSReducOpeInt_CADPROD") Then rowPrint.CADPROD_ICMSREDUCOPEINT = dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("DIFERENCA") Then rowPrint.DIF_VL_ICMS_ST = dtg.Rows(i).Cells("DIFERENCA").Value.ToString()
            If dtg.Columns.Contains("ICMSValorPauta") Then rowPrint.ICMSValorPauta = dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString()

            ' These labels are written whenever the column exists, even when the note is blank, so
            ' the report may show a label with no text after it.
            If dtg.Columns.Contains("VBIP_Observacao") Then rowPrint.CSTPisSaida = "Base de Calculo ICMS Proprio: " & dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("IOP_Observacao") Then rowPrint.XML_CSTCofins = "Alíquota ICMS Proprio: " & dtg.Rows(i).Cells("IOP_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("VBIST_Observacao") Then rowPrint.CSTCofinsSaida = "Base de Calculo ICMS ST: " & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("VR_Observacao") Then rowPrint.CAIXAENTRADA = "Aliquota ICMS ST: " & dtg.Rows(i).Cells("VR_Observacao").Value.ToString().Replace(",.", ".")

            DIVERGENCIAS.Rows.Add(rowPrint)
        Next

        Try
            Dim dtsImpDivergencia As New DataSet

            dtsImpDivergencia.Tables.Add(DIVERGENCIAS)

            Dim rpt As New ReportClass
            Dim rptDiverge_XML_ICMS_ST_Saida As New rpt_Diverge_XML_ICMS_ST_Saida
            Dim rptDiverge_XML_ICMS_ST_Saida_Agrupado_COM_OBS As New rpt_Diverge_XML_ICMS_ST_Agrupado_COM_OBS

            ' The report class is fixed here and does not depend on the button. Only the title
            ' changes with the button.
            rpt = rptDiverge_XML_ICMS_ST_Saida
            rpt = rptDiverge_XML_ICMS_ST_Saida_Agrupado_COM_OBS

            rpt.SetDataSource(dtsImpDivergencia)
            rpt.DataDefinition.FormulaFields("Title").Text = "'" & titulo & "'"

            ' With no rows, the report still opens, carrying only the notice.
            If DIVERGENCIAS.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'" & "Não Houve Informação para Impressão" & "'"
            End If

            With rpt.DataDefinition.FormulaFields("CaixaEntrada")
                .Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            End With

            With rpt.DataDefinition.FormulaFields("Competencia")
                .Text = "'" & Format(CInt(dtpCompetencia.Value.Month), "00") & "/" & Format(CInt(dtpCompetencia.Value.Year), "0000") & "'"
            End With

            Dim T As New rptViewer
            T.rptDocument = rpt
            T.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
