' Turns the rows of the form's grid `dtg` into Crystal Reports listings for ICMS-ST checks.
' `RelDevolucaoICMSST_RegE210_E220` copies each grid row into a typed `DIVERGENCIAS` row. It puts
' the rows in a DataSet bound to a report and fills the report's formula fields from form
' controls. It then opens the report modally in `rptViewer`. `RelDivergenciasSubsExterna` works
' out the first and last day of the competence month and a title from the selected option. It
' passes these, with the grid, to `Funcoes.RelatorioValoresICMSST_DocumentosDeArrecadacao`. Both
' methods read `dtg`, `dtpCompetencia`, `CaixaEntrada` and `NomeCaixaEntrada` as shared form
' state.
Imports TORROREXFuncoes
Imports TorreNo.Relatorio

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "Relatórios"

    ''' <summary>
    ''' Builds one report row per grid row, in grid order. Columns that are guarded by
    ''' `Columns.Contains` are optional; unguarded columns must exist. The loop sits outside the
    ''' Try, so a bad cell raises to the caller instead of showing a message box.
    ''' </summary>
    Public Sub RelDevolucaoICMSST_RegE210_E220()

        Dim Lin As Relatorio.DIVERGENCIASRow
        Dim Tab27 As New Relatorio.DIVERGENCIASDataTable
        Dim Titulo As String
        Titulo = "28 - NFs de Devolução ICMS-ST - Entradas"
        Tab27.Namespace = "Divergencias"

        ' An empty grid leaves `Tab27` with zero rows, which triggers the "no information"
        ' subtitle further down.
        For fk As Integer = 0 To dtg.Rows.Count - 1
            Lin = Tab27.NewRow
            ' Combines the document number, 20 spaces and the participant code into a single
            ' string.
            Lin.ECF_FAB = dtg.Rows(fk).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(fk).Cells("COD_PART").Value.ToString
            Lin.SER = dtg.Rows(fk).Cells("SER").Value.ToString
            ' `Mid` returns whatever is there when the text is shorter than 3 characters, so an
            ' empty cell gives an empty string.
            Lin.Ativ39ICMS = Mid(dtg.Rows(fk).Cells("Atividade").Value.ToString, 1, 3).ToUpper
            If dtg.Columns.Contains("Origem Mercadoria") Then Lin.OrigemMercadoria = dtg.Rows(fk).Cells("Origem Mercadoria").Value.ToString
            ' When both origin columns exist, this second assignment wins.
            If dtg.Columns.Contains("OrigemICMS") Then Lin.OrigemMercadoria = dtg.Rows(fk).Cells("OrigemICMS").Value.ToString
            Lin.NUM_DOC = dtg.Rows(fk).Cells("NUM_DOC").Value.ToString
            Lin.COD_MOD = dtg.Rows(fk).Cells("COD_MOD").Value.ToString
            Lin.COD_PART = dtg.Rows(fk).Cells("COD_PART").Value.ToString
            Lin.R150_PART_NOME = dtg.Rows(fk).Cells("R150_PART_NOME").Value.ToString
            ' `CDate` parses the cell text with the current culture. An empty cell (DBNull becomes
            ' "") throws here.
            Lin.DT_DOC = Format(CDate(dtg.Rows(fk).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            Lin.COD_ITEM = dtg.Rows(fk).Cells("C170_COD_ITEM").Value.ToString
            Lin.C170_DESCR_COMPL = dtg.Rows(fk).Cells("C170_DESCR_COMPL").Value.ToString
            Lin.C170_CFOP = dtg.Rows(fk).Cells("C170_CFOP").Value.ToString
            Lin.R200_COD_NCM = dtg.Rows(fk).Cells("R200_COD_NCM").Value.ToString
            Lin.C170_VL_OUT_DA = CDec(dtg.Rows(fk).Cells("C170_VL_OUT_DA").Value.ToString)
            If dtg.Columns.Contains("C170_CST_ICMS") Then Lin.C170_CST_ICMS = dtg.Rows(fk).Cells("C170_CST_ICMS").Value.ToString
            ' Zero filter shared by the following lines: commas become dots so `Val` can read the
            ' decimal, and `Val` gives 0 for empty text. "12,50" → "12.50" → 12.5 → nonzero, so
            ' the field is set from the original text. "0,004" rounds to "0.00" and is skipped,
            ' leaving the field unset.
            If dtg.Columns.Contains("C170_VL_BC_ICMS_ST") AndAlso Format(Val(dtg.Rows(fk).Cells("C170_VL_BC_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.C170_VL_BC_ICMS_ST = CDec(dtg.Rows(fk).Cells("C170_VL_BC_ICMS_ST").Value.ToString)
            If dtg.Columns.Contains("C170_VL_ICMS_ST") AndAlso Format(Val(dtg.Rows(fk).Cells("C170_VL_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.C170_VL_ICMS_ST = CDec(dtg.Rows(fk).Cells("C170_VL_ICMS_ST").Value.ToString)
            If dtg.Columns.Contains("C170_ALIQ_ICMS") AndAlso Format(Val(dtg.Rows(fk).Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.C170_ALIQ_ICMS = CDec(dtg.Rows(fk).Cells("C170_ALIQ_ICMS").Value.ToString)
            If dtg.Columns.Contains("IVA_XML") AndAlso Format(Val(dtg.Rows(fk).Cells("IVA_XML").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.IVA_XML = CDec(dtg.Rows(fk).Cells("IVA_XML").Value.ToString)
            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") AndAlso Format(Val(dtg.Rows(fk).Cells("XML_REDUCAOBASEICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.XML_REDUCAOBASEICMS = dtg.Rows(fk).Cells("XML_REDUCAOBASEICMS").Value.ToString
            If dtg.Columns.Contains("VL_BC_ICMS_ST_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.VL_BC_ICMS_ST_CADPROD = dtg.Rows(fk).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString
            If dtg.Columns.Contains("VL_ICMS_ST_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("VL_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.VL_ICMS_ST_CADPROD = dtg.Rows(fk).Cells("VL_ICMS_ST_CADPROD").Value.ToString
            If dtg.Columns.Contains("ICMSAliqOpeInt_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.ICMSAliqOpeInt_CADPROD = dtg.Rows(fk).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString
            If dtg.Columns.Contains("IVAAjustadoImp_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("IVAAjustadoImp_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.IVAAjustadoImp_CADPROD = dtg.Rows(fk).Cells("IVAAjustadoImp_CADPROD").Value.ToString
            If dtg.Columns.Contains("IVAOpeInt_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("IVAOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.IVAOpeInt_CADPROD = dtg.Rows(fk).Cells("IVAOpeInt_CADPROD").Value.ToString
            If dtg.Columns.Contains("IVAAjustado_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("IVAAjustado_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.IVAAjustado_CADPROD = dtg.Rows(fk).Cells("IVAAjustado_CADPROD").Value.ToString
            ' Note the destination name differs from the source column name.
            If dtg.Columns.Contains("ICMSReducOpeInt_CADPROD") AndAlso Format(Val(dtg.Rows(fk).Cells("ICMSReducOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.CADPROD_ICMSREDUCOPEINT = dtg.Rows(fk).Cells("ICMSReducOpeInt_CADPROD").Value.ToString
            If dtg.Columns.Contains("DIFERENCA") AndAlso Format(Val(dtg.Rows(fk).Cells("DIFERENCA").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.DIF_VL_ICMS_ST = dtg.Rows(fk).Cells("DIFERENCA").Value.ToString
            If dtg.Columns.Contains("ICMSValorPauta") AndAlso Format(Val(dtg.Rows(fk).Cells("ICMSValorPauta").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then Lin.ICMSValorPauta = dtg.Rows(fk).Cells("ICMSValorPauta").Value.ToString
            If dtg.Columns.Contains("ConvenioProtocolo") Then Lin.ConvenioProtocolo = dtg.Rows(fk).Cells("ConvenioProtocolo").Value.ToString
            ' The E240 value is stored in the row's E113 field.
            If dtg.Columns.Contains("E240") Then Lin.E113 = dtg.Rows(fk).Cells("E240").Value.ToString


            ' The XML CFOP and XML ICMS CST go into the PIS and COFINS CST fields of the row.
            If dtg.Columns.Contains("XML_CFOPItem") Then Lin.C481_CST_PIS = dtg.Rows(fk).Cells("XML_CFOPItem").Value.ToString
            If dtg.Columns.Contains("XMLCST_ICMS") Then Lin.C481_CST_COFINS = dtg.Rows(fk).Cells("XMLCST_ICMS").Value.ToString
            ' When present, this reassigns the value already set from the same column, this time
            ' through implicit string conversion.
            If dtg.Columns.Contains("C170_VL_OUT_DA") Then Lin.C170_VL_OUT_DA = dtg.Rows(fk).Cells("C170_VL_OUT_DA").Value.ToString

            If dtg.Columns.Contains("VBIP_Observacao") Then
                ' Reads `VBIST_Observacao` under the guard for `VBIP_Observacao`, so this branch
                ' needs both columns.
                Lin.C170_CST_COFINS = dtg.Rows(fk).Cells("VBIP_Observacao").Value.ToString & dtg.Rows(fk).Cells("VBIST_Observacao").Value.ToString
                If dtg.Rows(fk).Cells("VBIP_Observacao").Value.ToString.Trim.Length > 0 Then
                    ' The ",." → "." replacement is applied to every observation text shown with a
                    ' label.
                    Lin.CSTPisSaida = "Base de Calculo ICMS Proprio: " & dtg.Rows(fk).Cells("VBIP_Observacao").Value.ToString.Replace(",.", ".")
                    ' This exact message replaces the labelled text with the raw message, without
                    ' the prefix.
                    If dtg.Rows(fk).Cells("VBIP_Observacao").Value.ToString = "Esse cálculo está sendo realizado de acordo com a formula do Rio de Janeiro para CFOP 2406 e 2407 (Uso Consumo e Ativo)" Then
                        Lin.CSTPisSaida = dtg.Rows(fk).Cells("VBIP_Observacao").Value.ToString
                    End If
                End If
            End If

            If dtg.Columns.Contains("IOP_Observacao") Then
                If dtg.Rows(fk).Cells("IOP_Observacao").Value.ToString.Trim.Length > 0 Then
                    Lin.XML_CSTCofins = "Alíquota ICMS Proprio: " & dtg.Rows(fk).Cells("IOP_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            If dtg.Columns.Contains("VBIST_Observacao") Then
                If dtg.Rows(fk).Cells("VBIST_Observacao").Value.ToString.Trim.Length > 0 Then
                    Lin.CSTCofinsSaida = "Base de Calculo ICMS ST: " & dtg.Rows(fk).Cells("VBIST_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            If dtg.Columns.Contains("VR_Observacao") Then
                If dtg.Rows(fk).Cells("VR_Observacao").Value.ToString.Trim.Length > 0 Then
                    Lin.CAIXAENTRADA = "Aliquota ICMS ST: " & dtg.Rows(fk).Cells("VR_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            ' Rows are created with `NewRow` but belong to the table only once they are added
            ' here.
            Tab27.Rows.Add(Lin)
        Next
        ' Report setup and display sit in the Try, so their errors appear as a message box.
        Try
            Dim ds As New System.Data.DataSet
            ds.Tables.Add(Tab27)
            Dim objrpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptv As rpt_Diverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS
            rptv = New rpt_Diverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS
            objrpt = rptv
            objrpt.SetDataSource(ds)
            ' Crystal formula text must be a quoted literal, so each value is wrapped in single
            ' quotes.
            objrpt.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
            If Tab27.Rows.Count = 0 Then
                objrpt.DataDefinition.FormulaFields("SubMensagem").Text = "'" & "Não Houve Informação para Impressão" & "'"
                ' `HEADER` is set only in the empty case. Its wording depends on whether the
                ' issue-date option is checked.
                objrpt.DataDefinition.FormulaFields("HEADER").Text = "'" & "Vigência de acordo com a data de" & IIf(OptICMSSTDataEmissaoPropriaRegE210_E220.Checked = True, " Emissão." & "'", " Apuração." & "'")
            End If
            ' Single quotes are stripped from the name so they cannot close the formula literal
            ' early.
            objrpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' Shows the competence as MM/yyyy, for example month 3 becomes "03".
            objrpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = objrpt
            ' Modal: the method returns only after the viewer closes.
            Relatorio.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    'REL 14 - DivergenciasSubsExterna
    Public Sub RelDivergenciasSubsExterna()
        ' Both dates start as the first day of the competence month. The implicit string-to-Date
        ' conversion relies on a culture that reads the day first.
        Dim PeriodoIni As Date = "01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")
        Dim PeriodoFim As Date = "01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")
        Dim Titulo, Obs As String
        Titulo = ""
        Obs = ""
        ' If neither option is checked, `Titulo` and `Obs` stay empty and are passed on as empty
        ' strings.
        If btnGFE_ICMSSTvsXML.Checked Then
            Titulo = "11 - Valores do ICMS ST (C112) versus Documentos Arrecadação (DA)"
            ' The quotes are already included because the text is used as a formula literal.
            Obs = "'Vigência de acordo com a Data de Entrada.'"
        ElseIf btnGFE_ICMSSTNaoCalculados.Checked Then
            Titulo = "14 - Itens com ICMS ST e D.A. Não Calculados na Validação"
        End If
        ' Adding one month and subtracting one day gives the month's last day: 28, 29, 30 or 31,
        ' depending on the month.
        PeriodoFim = PeriodoFim.AddMonths(1).AddDays(-1)
        Try
            ' The dates are passed as strings in the current culture's short date format.
            Funcoes.RelatorioValoresICMSST_DocumentosDeArrecadacao(dtg, CStr(PeriodoIni), CStr(PeriodoFim), CaixaEntrada, NomeCaixaEntrada, Titulo, Obs)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

End Class
