' Turns tabular data into Crystal Reports and opens each one modally in rptViewer. MapaResumoSAT
' copies rows from the caller's "MapaResumoSat" and "TabelaSub" tables into typed MapaResumo and
' MapaResumoSub tables. It binds them to a main report and its subreport and fills the header and
' rate formula fields. RelCredOutorgado asks for confirmation, then copies every row of the dtg
' grid into one of two typed tables, chosen by Entrada, and binds that table to an entry or exit
' credit report. The second method also reads form state (dtpCompetencia, cmbTipoDocumento,
' CaixaEntrada, NomeCaixaEntrada) and closes the shared DB connection when it finishes.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.AccessControl
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.IniFile

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DT must hold tables "MapaResumoSat" and "TabelaSub" with the column names read below. A
    ''' missing table or column throws, and the catch rethrows it with only the message. Ano and Mes
    ''' are used only for the subreport's Competencia field.
    ''' </summary>
    Public Sub MapaResumoSAT(DT As DataSet, Ano As String, Mes As String, CaixaEntrada As String, NomeCaixaEntrada As String, IE As String, Endereco As String, RegimeEspecialICMS2 As String, Quebras As String)
        Try

            Dim NewDT As New DataSet
            ' One row variable is reused: each pass assigns it a fresh NewRow before filling it,
            ' so no row is shared between iterations.
            Dim DC_Row As Relatorio.MapaResumoRow

            Dim DT_Main1 As New Relatorio.MapaResumoDataTable

            With DT_Main1
                .Namespace = "MapaResumoSat"
                ' An empty source table leaves the typed table empty, and the report is still
                ' built and shown.
                For I = 0 To DT.Tables("MapaResumoSat").Rows.Count - 1

                    DC_Row = DT_Main1.NewRow


                    DC_Row.NroFabricacao = DT.Tables("MapaResumoSat").Rows(I).Item("NSerieSat").ToString.Trim

                    DC_Row.COOCuponsPrimeiro = DT.Tables("MapaResumoSat").Rows(I).Item("PrimeiroCFe").ToString
                    DC_Row.COOCuponsUltimo = DT.Tables("MapaResumoSat").Rows(I).Item("UltimoCFe").ToString

                    DC_Row.tDia = DT.Tables("MapaResumoSat").Rows(I).Item("Movimento").ToString.Trim

                    ' Discounts and cancellations share one column: the value is the sum of
                    ' Funcoes.MyVal applied to the Descontos text and to the Cancelados text.
                    DC_Row.tCANtDesc = Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(I).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(I).Item("Cancelados").ToString)
                    DC_Row.tContabil = DT.Tables("MapaResumoSat").Rows(I).Item("ValorContabil").ToString.Trim
                    DC_Row.tSUBST = DT.Tables("MapaResumoSat").Rows(I).Item("Substrib").ToString.Trim
                    DC_Row.tISENTO = DT.Tables("MapaResumoSat").Rows(I).Item("Isento").ToString.Trim
                    DC_Row.tNTrib = DT.Tables("MapaResumoSat").Rows(I).Item("NaoTrib").ToString.Trim
                    DC_Row.tISS = DT.Tables("MapaResumoSat").Rows(I).Item("ISS").ToString.Trim
                    DC_Row.tDebitado = Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(I).Item("TotalICMS").ToString.Trim)
                    DC_Row.DataMovimento = DT.Tables("MapaResumoSat").Rows(I).Item("DataEmissao").ToString
                    ' CDec on text throws InvalidCastException for an empty string, so Base1,
                    ' Base2, Base3 and Base7 must hold numeric text; a DBNull becomes "" through
                    ' ToString. The base columns are not mapped in order: Base1 goes to t07, Base2
                    ' to tOutro, Base3 to t08, Base4 to t12, Base5 to t18, Base6 to t25 and Base7
                    ' to t11.
                    DC_Row.tOutro = CDec(DT.Tables("MapaResumoSat").Rows(I).Item("Base2").ToString)
                    DC_Row.t07 = CDec(DT.Tables("MapaResumoSat").Rows(I).Item("Base1").ToString)

                    DC_Row.t12 = DT.Tables("MapaResumoSat").Rows(I).Item("Base4").ToString.Trim
                    DC_Row.t18 = DT.Tables("MapaResumoSat").Rows(I).Item("Base5").ToString.Trim
                    DC_Row.t25 = DT.Tables("MapaResumoSat").Rows(I).Item("Base6").ToString.Trim
                    DC_Row.t11 = CDec(DT.Tables("MapaResumoSat").Rows(I).Item("Base7").ToString)
                    DC_Row.t08 = CDec(DT.Tables("MapaResumoSat").Rows(I).Item("Base3").ToString)
                    DC_Row.tDinheiro = DT.Tables("MapaResumoSat").Rows(I).Item("Dinheiro").ToString.Trim
                    DC_Row.tOutroMeio = DT.Tables("MapaResumoSat").Rows(I).Item("Outros").ToString.Trim
                    ' Every main row gets PDV 1 plus the caller's CaixaEntrada and
                    ' NomeCaixaEntrada; the subreport rows below carry only PDV.
                    DC_Row.PDV = 1
                    DC_Row.Identificacao = CaixaEntrada
                    DC_Row.Nome = NomeCaixaEntrada
                    .Rows.Add(DC_Row)

                Next

            End With

            Dim DV_Main1 As DataView
            DV_Main1 = New DataView(DT_Main1)

            DV_Main1.Sort = "DataMovimento"

            Dim DT_SubReport1 As New Relatorio.MapaResumoSubDataTable
            With DT_Main1
                .Namespace = "MapaResumoSubSat"
                For I = 0 To DT.Tables("TabelaSub").Rows.Count - 1

                    Dim DR_Row As Relatorio.MapaResumoSubRow
                    DR_Row = DT_SubReport1.NewRow

                    ' Uses the same field mapping as the main loop, including the Base-to-rate
                    ' order. Sub rows get no DataMovimento, Identificacao or Nome.
                    DR_Row.NroFabricacao = DT.Tables("TabelaSub").Rows(I).Item("NSerieSat").ToString.Trim
                    DR_Row.COOCuponsPrimeiro = DT.Tables("TabelaSub").Rows(I).Item("PrimeiroCFe").ToString
                    DR_Row.COOCuponsUltimo = DT.Tables("TabelaSub").Rows(I).Item("UltimoCFe").ToString
                    DR_Row.tDia = DT.Tables("TabelaSub").Rows(I).Item("Movimento").ToString.Trim
                    DR_Row.tCANtDESC = Funcoes.MyVal(DT.Tables("TabelaSub").Rows(I).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("TabelaSub").Rows(I).Item("Cancelados").ToString)
                    DR_Row.tContabil = DT.Tables("TabelaSub").Rows(I).Item("ValorContabil").ToString.Trim
                    DR_Row.tSUBST = DT.Tables("TabelaSub").Rows(I).Item("Substrib").ToString.Trim
                    DR_Row.tISENTO = DT.Tables("TabelaSub").Rows(I).Item("Isento").ToString.Trim
                    DR_Row.tNTrib = DT.Tables("TabelaSub").Rows(I).Item("Naotrib").ToString.Trim
                    DR_Row.tISS = DT.Tables("TabelaSub").Rows(I).Item("ISS").ToString.Trim
                    DR_Row.tDebitado = Funcoes.MyVal(DT.Tables("TabelaSub").Rows(I).Item("TotalICMS").ToString)
                    DR_Row.tOutro = CDec(DT.Tables("TabelaSub").Rows(I).Item("Base2").ToString)
                    DR_Row.t07 = CDec(DT.Tables("TabelaSub").Rows(I).Item("Base1").ToString)
                    DR_Row.t12 = DT.Tables("TabelaSub").Rows(I).Item("Base4").ToString.Trim
                    DR_Row.t18 = DT.Tables("TabelaSub").Rows(I).Item("Base5").ToString.Trim
                    DR_Row.t25 = DT.Tables("TabelaSub").Rows(I).Item("Base6").ToString.Trim
                    DR_Row.t11 = CDec(DT.Tables("TabelaSub").Rows(I).Item("Base7").ToString)
                    DR_Row.t08 = CDec(DT.Tables("TabelaSub").Rows(I).Item("Base3").ToString)
                    DR_Row.tDinheiro = DT.Tables("TabelaSub").Rows(I).Item("Dinheiro").ToString.Trim
                    DR_Row.tOutroMeio = DT.Tables("TabelaSub").Rows(I).Item("Outros").ToString.Trim
                    DR_Row.PDV = 1
                    DT_SubReport1.Rows.Add(DR_Row)

                Next
            End With


            ' The reports later find these tables by name ("MapaResumo", "MapaResumoSUB"). DataSet
            ' resolves table names case-insensitively when only one table matches.
            NewDT.Tables.Add(DT_SubReport1)
            NewDT.Tables.Add(DT_Main1)


            Dim myReportSub As New TORROREXFuncoes.rptSAT_MapaResumoSUB
            ' Rpt is typed as the base ReportClass and then pointed at the typed report instance,
            ' so everything below works through the base API.
            Dim Rpt As New ReportClass
            Dim myReport As New TORROREXFuncoes.rptSAT_MapaResumo
            Rpt = myReport

            Rpt.SetDataSource(NewDT.Tables("MapaResumo"))
            ' The subreport is addressed by its embedded name "rptSAT_MapaResumoSUB.rpt"; if that
            ' name is missing from the report, this lookup throws.
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").SetDataSource(NewDT.Tables("MapaResumoSUB"))
            ' Formula field text is Crystal formula syntax, so each string value is wrapped in
            ' single quotes. Endereco and the name have apostrophes removed so they cannot end the
            ' literal early. IE and CaixaEntrada are inserted unchanged and must not contain one.
            Rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT'"
            Rpt.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            Rpt.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            Rpt.DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            Rpt.DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"

            ' An empty Quebras leaves the Quebra formula as the report defines it.
            If Quebras <> "" Then
                Rpt.DataDefinition.FormulaFields("Quebra").Text = "'" & Quebras & "'"
            End If


            ' Only the exact value "S" selects 4.5%, and it is set on both reports. Any other
            ' value sets 3.20% on the main report only, so the subreport keeps its own definition
            ' of aliq2.
            If RegimeEspecialICMS2 = "S" Then
                Rpt.DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
                Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
            Else
                Rpt.DataDefinition.FormulaFields("aliq2").Text = "'3.20%'"
            End If

            ' The aliq3 rate depends on a lookup of CaixaEntrada through
            ' Funcoes.VerificaCaixaEntradaDormenia on ConnectionStringMYGASGER: 32% when it
            ' returns True, 8% otherwise, on both reports.
            If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringMYGASGER, CaixaEntrada) Then
                Rpt.DataDefinition.FormulaFields("aliq3").Text = "'32%'"
                Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq3").Text = "'32%'"
            Else
                Rpt.DataDefinition.FormulaFields("aliq3").Text = "'8%'"
                Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq3").Text = "'8%'"

            End If

            ' The subreport has its own formula fields, so the header values are set on it a
            ' second time.
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Title").Text = "'Relatório Auxiliar de Faturamento SAT por Equipamento '"
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"

            ' Mes and Ano are joined as passed, so any zero padding must come from the caller.
            Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            If Quebras <> "" Then
                Rpt.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Quebras").Text = "'" & Quebras & "'"
            End If


            ' ShowDialog blocks, so this method returns only after the viewer is closed.
            Dim RptDialog As New rptViewer
            RptDialog.rptDocument = Rpt
            RptDialog.ShowDialog()

            Return

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Entrada True builds the entry report from divergence columns; False builds the exit credit
    ''' report. Both read every row of dtg.
    ''' </summary>
    Public Sub RelCredOutorgado(Entrada As Boolean)
        Dim message As String = "Deseja imprimir o Relatório de Proudutos com Crédito Outorgado?"
        Dim ano, mes As String
        ' Answering No returns before the Try, so the Finally that closes DB does not run.
        If MsgBox(message, (CType((MsgBoxStyle.Question + MsgBoxStyle.YesNo), MsgBoxStyle)), "MENSAGEM") = MsgBoxResult.No Then

            Exit Sub

        End If

        Try
            ' The month and year come from the competence picker, zero-padded: month 3 becomes
            ' "03" and the year gets four digits.
            mes = Format(CDate(dtpCompetencia.Value).Month, "00")
            ano = Format(CDate(dtpCompetencia.Value).Year, "0000")
            If Entrada = True Then
                Dim DT_Main1 As New Relatorio.DIVERGENCIASDataTable
                Dim ICMSTotal As Decimal = 0
                With DT_Main1

                    .Namespace = "Divergencias"
                    For I = 0 To dtg.Rows.Count - 1


                        Dim DR_Row As Relatorio.DIVERGENCIASRow
                        DR_Row = DT_Main1.NewRow

                        ' ECF_FAB packs the document number, twenty spaces and the participant
                        ' code into one string; NUM_DOC "123" and COD_PART "45" give "123"
                        ' followed by twenty spaces and "45".
                        DR_Row.ECF_FAB = dtg.Rows(I).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(I).Cells("COD_PART").Value.ToString

                        ' Mid keeps at most the first three characters of Atividade; a shorter
                        ' value such as "AB" is kept whole.
                        DR_Row.Ativ39ICMS = Mid(dtg.Rows(I).Cells("Atividade").Value.ToString, 1, 3)
                        DR_Row.NUM_DOC = dtg.Rows(I).Cells("NUM_DOC").Value.ToString
                        DR_Row.COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString
                        DR_Row.R150_PART_NOME = dtg.Rows(I).Cells("RazaoSocial").Value.ToString
                        ' CDate parses the grid text under the current culture before it is
                        ' reformatted as dd/MM/yyyy. Empty or unparseable text throws and ends in
                        ' the message box below.
                        DR_Row.DT_DOC = Format(CDate(dtg.Rows(I).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                        DR_Row.COD_ITEM = dtg.Rows(I).Cells("COD_ITEM").Value.ToString
                        DR_Row.C170_DESCR_COMPL = dtg.Rows(I).Cells("Descricao").Value.ToString
                        DR_Row.C170_CFOP = dtg.Rows(I).Cells("CFOP").Value.ToString

                        ' The grid's XML_* columns fill the C170_* columns and XML_CSTPis. The
                        ' grid's own CST, base, rate and ICMS columns fill XMLCST_ICMS and the
                        ' *_CADPROD columns.
                        DR_Row.XML_CSTPis = dtg.Rows(I).Cells("XML_CST_ICMS").Value.ToString
                        DR_Row.C170_VL_BC_ICMS = dtg.Rows(I).Cells("XML_VL_BC_ICMS").Value.ToString
                        DR_Row.C170_ALIQ_ICMS = dtg.Rows(I).Cells("XML_ALIQ_ICMS").Value.ToString
                        DR_Row.XML_REDUCAOBASEICMS = dtg.Rows(I).Cells("XML_ALIQ_REDUC").Value.ToString
                        DR_Row.C170_VL_ICMS = dtg.Rows(I).Cells("XML_VL_ICMS").Value.ToString

                        DR_Row.XMLCST_ICMS = dtg.Rows(I).Cells("CST_ICMS").Value.ToString
                        DR_Row.VL_BC_ICMS_CADPROD = dtg.Rows(I).Cells("VL_BC_ICMS").Value.ToString
                        ' This column always gets 0; no grid column feeds it.
                        DR_Row.CADPROD_ICMSREDUCOPEINT = 0
                        DR_Row.C170_ALIQ_ICMS_CADPROD = dtg.Rows(I).Cells("ALIQ_ICMS").Value.ToString
                        DR_Row.VL_ICMS_CADPROD = dtg.Rows(I).Cells("VL_ICMS").Value.ToString
                        ' The grid's DIFERENCA value goes into VL_ESTORNO. The report's HEADER
                        ' formula is set to 'Diferença' below.
                        DR_Row.VL_ESTORNO = dtg.Rows(I).Cells("DIFERENCA").Value.ToString


                        DR_Row.R200_COD_NCM = dtg.Rows(I).Cells("COD_NCM").Value.ToString
                        ' C170_VL_COFINS receives the item value from VL_ITEM.
                        DR_Row.C170_VL_COFINS = dtg.Rows(I).Cells("VL_ITEM").Value.ToString

                        .Rows.Add(DR_Row)

                    Next


                End With

                Dim DT As New DataSet
                DT.Tables.Add(DT_Main1)


                Dim Rpt As New ReportClass
                Dim myReport As New rpt_CreditoOutorgado_Entrada
                Rpt = myReport
                ' Here the whole DataSet is passed, not one table as in MapaResumoSAT, so the
                ' report uses the single table it contains.
                Rpt.SetDataSource(DT)
                Rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Divergências ICMS do XML versus Escrituração - Crédito Outorgado -  ENTRADA'"
                Rpt.DataDefinition.FormulaFields("HEADER").Text = "'Diferença'"

                ' The count converts to False only when it is zero; the report is then still shown
                ' with the "no information" message.
                If CType(DT_Main1.Rows.Count, Boolean) = False Then
                    Rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
                End If
                ' Yields text like "001 (Name) ", with apostrophes removed only from the name.
                Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" + NomeCaixaEntrada.Replace("'", "") + ") '"
                ' Builds the same month/year text as mes and ano above.
                Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(CDate(dtpCompetencia.Value).Month, "00") & "/" & Format(CDate(dtpCompetencia.Value).Year, "0000") & "'"


                Dim RptDialog As New rptViewer
                RptDialog.rptDocument = Rpt
                RptDialog.ShowDialog()

            Else

                ' Exit branch: fills CRED_OUTORGADO rows from the grid, trimming every value.
                Dim DT_Main1 As New Relatorio.CRED_OUTORGADODataTable
                With DT_Main1

                    .Namespace = "CredOutorgado"
                    For I = 0 To dtg.Rows.Count - 1


                        Dim DR_Row As Relatorio.CRED_OUTORGADORow
                        DR_Row = DT_Main1.NewRow

                        DR_Row.COD_MOD = dtg.Rows(I).Cells("COD_MOD").Value.ToString.Trim
                        DR_Row.NroFabricacao = dtg.Rows(I).Cells("NR_SAT").Value.ToString.Trim
                        DR_Row.VL_ITEM = dtg.Rows(I).Cells("VL_ITEM").Value.ToString.Trim
                        DR_Row.VL_BC_ICMS = dtg.Rows(I).Cells("VL_BC_ICMS").Value.ToString.Trim
                        DR_Row.ALI_ICMS = dtg.Rows(I).Cells("ALIQ_ICMS").Value.ToString.Trim
                        DR_Row.ALIQ = dtg.Rows(I).Cells("Aliq").Value.ToString.Trim
                        ' Blank base, reversal and ICMS cells become 0. Otherwise the trimmed text
                        ' is stored, and the typed column converts it when the row is filled.
                        DR_Row.VL_BC = IIf(dtg.Rows(I).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim = "", 0, dtg.Rows(I).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim)
                        DR_Row.VL_ICMS_Extorno = IIf(dtg.Rows(I).Cells("ValorEstorno").Value.ToString.Trim = "", 0, dtg.Rows(I).Cells("ValorEstorno").Value.ToString.Trim)
                        DR_Row.VL_ICMS = IIf(dtg.Rows(I).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(I).Cells("VL_ICMS").Value.ToString.Trim)
                        DR_Row.DT_DOC = dtg.Rows(I).Cells("DT_DOC").Value.ToString.Trim
                        DR_Row.CST = dtg.Rows(I).Cells("CST_ICMS").Value.ToString.Trim

                        DR_Row.DESCRI_COMPL = dtg.Rows(I).Cells("Descricao").Value.ToString.Trim
                        ' The grid's NUM_DOC goes into the column named _NUM_DOC_COO.
                        DR_Row._NUM_DOC_COO = dtg.Rows(I).Cells("NUM_DOC").Value.ToString.Trim
                        DR_Row.COD_ITEM = dtg.Rows(I).Cells("COD_ITEM").Value.ToString.Trim
                        DR_Row.CFOP = dtg.Rows(I).Cells("CFOP").Value.ToString.Trim
                        DR_Row.COD_NCM = dtg.Rows(I).Cells("COD_NCM").Value.ToString.Trim

                        DR_Row.XML_ReducaoBaseICMS = dtg.Rows(I).Cells("XML_ReducaoBaseICMS").Value.ToString.Trim

                        .Rows.Add(DR_Row)

                    Next


                End With

                Dim DT As New DataSet
                DT.Tables.Add(DT_Main1)


                Dim Rpt As New ReportClass
                Dim myReport As New rpt_CreditoOutorgado_Saida
                Rpt = myReport
                Rpt.SetDataSource(DT)

                Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & mes & "/" & ano & "'"
                ' The title carries the document-type text currently shown in cmbTipoDocumento.
                Rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório de Crédito Outorgado - " & cmbTipoDocumento.Text.Trim & "'"
                Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada.Replace("'", "") & "'"

                Dim RptDialog As New rptViewer
                RptDialog.rptDocument = Rpt
                RptDialog.ShowDialog()

            End If

        Catch ex As Exception

            ' Unlike MapaResumoSAT, errors are shown to the user and not rethrown, so callers see
            ' this method return normally.
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally

            ' Runs after success or failure and closes the shared DB connection only when it is
            ' open.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

End Class
