' Turns the rows on screen in the grid dtg into printed ICMS divergence reports. Each of the two
' methods walks every grid row and copies cells into a new Relatorio.DIVERGENCIASDataTable. Cells
' are copied by column name into report fields, many of whose names have nothing to do with the
' source column. The table is wrapped in a DataSet and bound to a Crystal report class. Formula
' fields such as title, header, inbox and competence month are set, and the report opens modally
' in rptViewer. Both methods read the form state CaixaEntrada, NomeCaixaEntrada and
' dtpCompetencia, so these must be filled before either is called.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Xml
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds report 10, which compares XML and bookkeeping values for entry invoices with a credit
    ''' limit. Optional columns are guarded with Columns.Contains, so the same method works
    ''' whichever subset of columns the grid was last loaded with. The loop runs outside the Try, so
    ''' a conversion error while reading rows reaches the caller instead of the message box.
    ''' </summary>
    Public Sub RelDivergenciasNFsLimiteCredito()
        Dim Dt As Relatorio.DIVERGENCIASDataTable = New Relatorio.DIVERGENCIASDataTable
        Dt.Namespace = "Divergencias"
        Dim Dr As Relatorio.DIVERGENCIASRow
        Dim Soma1 As Decimal = 0

        ' One report row per grid row, in grid order; an empty grid yields an empty table, which
        ' is handled after the loop.
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dr = Dt.NewRow
            ' The document number and issuer are joined with 20 spaces between them, e.g. "123"
            ' and "456" give "123" + 20 spaces + "456".
            Dr.ECF_FAB = dtg.Rows(i).Cells("Numero").Value.ToString & Space(20) & dtg.Rows(i).Cells("Emitente").Value.ToString
            Dr.SER = dtg.Rows(i).Cells("Serie").Value.ToString
            ' Keeps at most the first three characters; Mid returns the whole text if it is
            ' shorter and "" if it is empty.
            Dr.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3)
            Dr.NUM_DOC = dtg.Rows(i).Cells("Numero").Value.ToString
            Dr.COD_PART = dtg.Rows(i).Cells("Emitente").Value.ToString
            Dr.R150_PART_NOME = dtg.Rows(i).Cells("RazaoSocial").Value.ToString
            ' CDate parses with the current culture and throws on an empty or non-date cell; the
            ' result is re-rendered as dd/MM/yyyy.
            Dr.DT_DOC = Format(CDate(dtg.Rows(i).Cells("Emissao").Value.ToString), "dd/MM/yyyy")
            Dr.COD_ITEM = dtg.Rows(i).Cells("CodigoProduto").Value.ToString
            Dr.C170_DESCR_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString
            Dr.C170_CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString
            ' Blank cells are skipped rather than assigned, which leaves the typed field unset
            ' instead of trying to store "" in a numeric column.
            If dtg.Columns.Contains("VL_BASE_XML") = True Then
                If Not dtg.Rows(i).Cells("VL_BASE_XML").Value.ToString = "" Then : Dr.C170_VL_BC_ICMS = dtg.Rows(i).Cells("VL_BASE_XML").Value.ToString : End If
            End If
            If dtg.Columns.Contains("ALIQ_ICMS_XML") = True Then
                If Not dtg.Rows(i).Cells("ALIQ_ICMS_XML").Value.ToString = "" Then : Dr.C170_ALIQ_ICMS = dtg.Rows(i).Cells("ALIQ_ICMS_XML").Value.ToString : End If
            End If
            If dtg.Columns.Contains("ALIQ_REDUC_XML") = True Then
                ' Unlike the neighbouring values, the reduction rate is copied even when blank.
                Dr.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("ALIQ_REDUC_XML").Value.ToString
            End If
            If dtg.Columns.Contains("VL_ICMS_XML") = True Then
                If Not dtg.Rows(i).Cells("VL_ICMS_XML").Value.ToString = "" Then : Dr.C170_VL_ICMS = dtg.Rows(i).Cells("VL_ICMS_XML").Value.ToString : End If
            End If
            If dtg.Columns.Contains("VL_BASE_ESCR") = True Then
                If Not dtg.Rows(i).Cells("VL_BASE_ESCR").Value.ToString = "" Then : Dr.VL_BC_ICMS_CADPROD = dtg.Rows(i).Cells("VL_BASE_ESCR").Value.ToString : End If
            End If
            If dtg.Columns.Contains("CST_ESCR") = True Then
                Dr.XMLCST_ICMS = dtg.Rows(i).Cells("CST_ESCR").Value.ToString
            End If
            If dtg.Columns.Contains("ALIQ_REDUC_ESCR") = True Then
                Dr.CADPROD_ICMSREDUCOPEINT = dtg.Rows(i).Cells("ALIQ_REDUC_ESCR").Value.ToString
            End If
            If dtg.Columns.Contains("ALIQ_ICMS_ESCR") = True Then
                If Not dtg.Rows(i).Cells("ALIQ_ICMS_ESCR").Value.ToString = "" Then : Dr.C170_ALIQ_ICMS_CADPROD = dtg.Rows(i).Cells("ALIQ_ICMS_ESCR").Value.ToString : End If
            End If
            ' Source and destination names differ here and below (CST_XML into XML_CSTPis,
            ' DIFERENCA into VL_ESTORNO, Observacao into OrigemMercadoria). This code is the only
            ' place that pairs them, so the report must read the destination field.
            If dtg.Columns.Contains("CST_XML") = True Then
                Dr.XML_CSTPis = dtg.Rows(i).Cells("CST_XML").Value.ToString
            End If
            If dtg.Columns.Contains("VL_ICMS_ESCR") = True Then
                Dr.VL_ICMS_CADPROD = dtg.Rows(i).Cells("VL_ICMS_ESCR").Value.ToString
            End If
            If dtg.Columns.Contains("DIFERENCA") = True Then
                Dr.VL_ESTORNO = dtg.Rows(i).Cells("DIFERENCA").Value.ToString
            End If
            If dtg.Columns.Contains("Observacao") = True Then
                Dr.OrigemMercadoria = dtg.Rows(i).Cells("Observacao").Value.ToString
            End If
            Dt.Rows.Add(Dr)
        Next

        Try
            Dim Ds As New DataSet
            ' SetDataSource receives the DataSet; the table's Namespace, "Divergencias", is set at
            ' creation above.
            Ds.Tables.Add(Dt)
            Dim Rpt As New ReportClass
            Dim Cr As New rpt_Diverge_LimiteCredito
            Rpt = Cr
            Rpt.SetDataSource(Ds)
            ' Crystal formula text is a formula expression, so literal strings are wrapped in
            ' single quotes.
            Rpt.DataDefinition.FormulaFields("Title").Text = "'10 - Divergências ICMS do XML versus Escrituração - NFs Com Limite de Crédito -  ENTRADA'"
            ' The header states which date governs the period, based on the radio option: Emissão
            ' when OptNFsLimiteCreditoEmissao is checked, otherwise Apuração.
            Rpt.DataDefinition.FormulaFields("HEADER").Text = "'Vigência de acordo com a data de" & IIf(OptNFsLimiteCreditoEmissao.Checked = True, " Emissão.'", " Apuração.'")
            ' With no rows, the report still opens but shows the "no information" sub-message.
            If Dt.Rows.Count = 0 Then
                Rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' Apostrophes are removed from the inbox name because one would close the quoted
            ' formula string early and break the formula.
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") " & "'"
            ' Month padded to two digits and year to four, e.g. month 3 becomes '03/' followed by
            ' the year.
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Dim rptFrm As New rptViewer()
            rptFrm.rptDocument = Rpt
            ' ShowDialog blocks until the viewer is closed.
            rptFrm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the ICMS-ST divergence report for the menu item that was clicked. btn.Name picks the
    ''' title and the report layout, and it also decides whether the import adjusted IVA column is
    ''' included. Unlike the method above, most numeric cells are copied only when they round to a
    ''' nonzero value.
    ''' </summary>
    Public Sub RelDivergenciasICMSST(ByVal btn As ToolStripMenuItem)
        ' A name that matches none of the branches leaves the title empty, so the report's Title
        ' formula becomes ''.
        Dim Titulo As String = ""
        If btn.Name = "btnICMSSTEstadual" Then
            Titulo = "Estadual (Entrada)"
        ElseIf btn.Name = "btnICMSSTInterEstadual" Then
            Titulo = "InterEstadual (Entrada)"
        ElseIf btn.Name = "btnICMSSTEstadual_InterEstadual" Then
            Titulo = "3 - NFs Divergências ICMS ST Estadual / InterEstadual"
        ElseIf btn.Name = "btnNfeDevolucaoICMSST_EmissaoPropria" Then
            Titulo = "22 - NFs de Devolução com ICMS-ST Emissão Própria ( Recusa de Mercadoria)"
        End If
        Dim Dt As Relatorio.DIVERGENCIASDataTable = New Relatorio.DIVERGENCIASDataTable
        Dt.Namespace = "Divergencias"
        Dim Dr As Relatorio.DIVERGENCIASRow
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dr = Dt.NewRow
            Dr.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(i).Cells("COD_PART").Value.ToString
            Dr.SER = dtg.Rows(i).Cells("SER").Value.ToString
            Dr.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3).ToUpper
            ' If the grid has both origin columns, OrigemICMS wins because it is assigned second.
            If dtg.Columns.Contains("Origem Mercadoria") = True Then
                Dr.OrigemMercadoria = dtg.Rows(i).Cells("Origem Mercadoria").Value.ToString
            End If
            If dtg.Columns.Contains("OrigemICMS") = True Then
                Dr.OrigemMercadoria = dtg.Rows(i).Cells("OrigemICMS").Value.ToString
            End If
            Dr.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            Dr.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString
            Dr.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
            Dr.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
            Dr.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            Dr.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
            Dr.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
            Dr.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
            Dr.R200_COD_NCM = dtg.Rows(i).Cells("R200_COD_NCM").Value.ToString
            ' Read without a Columns.Contains guard, so this column must exist. CDec uses the
            ' current culture and throws on an empty cell.
            Dr.C170_VL_OUT_DA = CDec(dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString)

            If dtg.Columns.Contains("C170_CST_ICMS") = True Then
                Dr.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString
            End If

            ' Nonzero filter used below: comma becomes dot so Val reads the decimal part, and the
            ' result is formatted to two decimals and compared with 0. For example "12,50" gives
            ' 12.5 and is copied, while "0,004" rounds to 0.00 and is left blank, as are text and
            ' empty cells.
            If dtg.Columns.Contains("C170_VL_BC_ICMS_ST") = True AndAlso Format(Val(dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.C170_VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString
            End If
            If dtg.Columns.Contains("C170_VL_ICMS_ST") = True AndAlso Format(Val(dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.C170_VL_ICMS_ST = dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString
            End If
            If dtg.Columns.Contains("C170_ALIQ_ICMS") = True AndAlso Format(Val(dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.C170_ALIQ_ICMS = dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString
            End If

            If dtg.Columns.Contains("IVA_XML") = True AndAlso Format(Val(dtg.Rows(i).Cells("IVA_XML").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.IVA_XML = dtg.Rows(i).Cells("IVA_XML").Value.ToString
            End If

            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") = True AndAlso Format(Val(dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString
            End If

            If dtg.Columns.Contains("VL_BC_ICMS_ST_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.VL_BC_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString
            End If
            If dtg.Columns.Contains("VL_ICMS_ST_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.VL_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString
            End If
            If dtg.Columns.Contains("ICMSAliqOpeInt_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.ICMSAliqOpeInt_CADPROD = dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString
            End If
            ' The import adjusted IVA is shown only for the interstate and combined reports; the
            ' state-only report never receives it, even when the column is present.
            If btn.Name = "btnICMSSTInterEstadual" Or btn.Name = "btnICMSSTEstadual_InterEstadual" Then
                If dtg.Columns.Contains("IVAAjustadoImp_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                    Dr.IVAAjustadoImp_CADPROD = dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString
                End If
            End If
            If dtg.Columns.Contains("IVAOpeInt_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.IVAOpeInt_CADPROD = dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString
            End If
            If dtg.Columns.Contains("IVAAjustado_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.IVAAjustado_CADPROD = dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString
            End If
            If dtg.Columns.Contains("ICMSReducOpeInt_CADPROD") = True AndAlso Format(Val(dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.CADPROD_ICMSREDUCOPEINT = dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString
            End If
            If dtg.Columns.Contains("DIFERENCA") = True AndAlso Format(Val(dtg.Rows(i).Cells("DIFERENCA").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.DIF_VL_ICMS_ST = dtg.Rows(i).Cells("DIFERENCA").Value.ToString
            End If
            If dtg.Columns.Contains("ICMSValorPauta") = True AndAlso Format(Val(dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString.Replace(",", ".")), "#0.00") <> 0 Then
                Dr.ICMSValorPauta = dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString
            End If
            If dtg.Columns.Contains("ConvenioProtocolo") = True Then
                Dr.ConvenioProtocolo = dtg.Rows(i).Cells("ConvenioProtocolo").Value.ToString
            End If
            ' From here the grid's E210, XML_CFOPItem and XMLCST_ICMS columns are placed in fields
            ' named E113, C481_CST_PIS and C481_CST_COFINS, which the report uses to show them.
            If dtg.Columns.Contains("E210") = True Then
                Dr.E113 = dtg.Rows(i).Cells("E210").Value.ToString
            End If
            If dtg.Columns.Contains("XML_CFOPItem") = True Then
                Dr.C481_CST_PIS = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString
            End If
            If dtg.Columns.Contains("XMLCST_ICMS") = True Then
                Dr.C481_CST_COFINS = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString
            End If
            If dtg.Columns.Contains("C170_VL_OUT_DA") = True Then
                Dr.C170_VL_OUT_DA = CDec(dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString)
            End If

            ' When VBIP_Observacao exists, VBIST_Observacao is read on the same line without its
            ' own check, so the two columns are expected together.
            If dtg.Columns.Contains("VBIP_Observacao") = True Then
                Dr.C170_CST_COFINS = dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString
                If dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString.Trim.Length > 0 Then
                    ' Prefixes a label and collapses ",." into "." in the note. The exact Rio de
                    ' Janeiro CFOP 2406/2407 message below then replaces the labelled text with
                    ' the raw message.
                    Dr.CSTPisSaida = "Base de Calculo ICMS Proprio: " & dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString.Replace(",.", ".")
                    If dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString = "Esse cálculo está sendo realizado de acordo com a formula do Rio de Janeiro para CFOP 2406 e 2407 (Uso Consumo e Ativo)" Then
                        Dr.CSTPisSaida = dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString
                    End If
                End If
            End If
            ' The remaining notes are labelled the same way and are set only when non-blank, so
            ' empty notes leave the field unset and print nothing.
            If dtg.Columns.Contains("IOP_Observacao") = True Then
                If dtg.Rows(i).Cells("IOP_Observacao").Value.ToString.Trim.Length > 0 Then
                    Dr.XML_CSTCofins = "Alíquota ICMS Proprio: " & dtg.Rows(i).Cells("IOP_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            If dtg.Columns.Contains("VBIST_Observacao") = True Then
                If dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString.Trim.Length > 0 Then
                    Dr.CSTCofinsSaida = "Base de Calculo ICMS ST: " & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            If dtg.Columns.Contains("VR_Observacao") = True Then
                If dtg.Rows(i).Cells("VR_Observacao").Value.ToString.Trim.Length > 0 Then
                    Dr.CAIXAENTRADA = "Aliquota ICMS ST: " & dtg.Rows(i).Cells("VR_Observacao").Value.ToString.Replace(",.", ".")
                End If
            End If
            Dt.Rows.Add(Dr)
        Next

        Try
            Dim Ds As New DataSet
            Ds.Tables.Add(Dt)

            Dim Rpt As New ReportClass
            Dim CrXML_ICMS_ST As New rpt_Diverge_XML_ICMS_ST
            Dim CrXML_ICMS_ST_IE As New rpt_Diverge_XML_ICMS_ST_InterEstadual
            Dim RptXML As New rpt_Diverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS

            ' Every name other than btnICMSSTEstadual, including an unrecognised one, ends up with
            ' the grouped interstate layout with notes, because the second assignment replaces the
            ' first.
            If btn.Name <> "btnICMSSTEstadual" Then
                Rpt = CrXML_ICMS_ST_IE
                Rpt = RptXML
            Else
                Rpt = CrXML_ICMS_ST

            End If

            Rpt.SetDataSource(Ds)
            Rpt.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"

            ' The empty-data message and the header are mutually exclusive. The emission/period
            ' header is set only for the combined button and only when there are rows.
            If Dt.Rows.Count = 0 Then
                Rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Else
                If btn.Name = "btnICMSSTEstadual_InterEstadual" Then
                    Rpt.DataDefinition.FormulaFields("HEADER").Text = "'Vigência de acordo com a data de" & IIf(OptICMSSTEstadualInterEmissao.Checked = True, " Emissão.'", " Apuração.'")
                End If
            End If
            ' Same quoting rules as in the credit-limit report: apostrophes are removed from the
            ' inbox name, and the competence month is written as MM/yyyy.
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") " & "'"
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            Dim rptFrm As New rptViewer()
            rptFrm.rptDocument = Rpt
            rptFrm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "MENSAGEM")
        End Try

    End Sub

End Class
