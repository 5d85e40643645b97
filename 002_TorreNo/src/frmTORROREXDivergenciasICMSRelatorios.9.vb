Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports TorreNo.Relatorio
Imports System.Xml
Imports RaldaTor
Imports System.Data.SqlClient
Imports ValdaNo

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The CaixaEntrada, NomeCaixaEntrada and RegimeEspecialICMS2 parameters hide the public fields
    ''' of the same names, so this method uses the caller's values. ConnectionStringMYGASGER, used
    ''' below, is still the field and must be set before calling.
    ''' </summary>
    Public Sub MapaResumoSAT(ByVal DT As DataSet, ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String, ByVal RegimeEspecialICMS2 As String, ByVal Quebras As String)
        Dim DS As DataSet
        Dim MapaResumoRow As MapaResumoRow
        Dim MapaSubRow As MapaResumoSubRow
        Dim myReport As ReportClass
        Dim rptMapaResumo As TORROREXFuncoes.rptSAT_MapaResumo
        Dim rptMapaResumoSUB As TORROREXFuncoes.rptSAT_MapaResumoSUB
        Dim rptTela As rptViewer
        Dim dtRel As Relatorio.MapaResumoDataTable
        Dim dv As DataView
        Dim dtSub As Relatorio.MapaResumoSubDataTable
        Try

            Dim i As Integer
            dtRel = New Relatorio.MapaResumoDataTable
            dtRel.Namespace = "MapaResumoSat"

            For i = 0 To DT.Tables("MapaResumoSat").Rows.Count - 1
                MapaResumoRow = dtRel.NewRow
                MapaResumoRow.NroFabricacao = DT.Tables("MapaResumoSat").Rows(i).Item("NSerieSat").ToString.Trim
                MapaResumoRow.COOCuponsPrimeiro = DT.Tables("MapaResumoSat").Rows(i).Item("PrimeiroCFe").ToString
                MapaResumoRow.COOCuponsUltimo = DT.Tables("MapaResumoSat").Rows(i).Item("UltimoCFe").ToString
                MapaResumoRow.tDia = DT.Tables("MapaResumoSat").Rows(i).Item("Movimento").ToString.Trim
                ' Discounts and cancellations are added into one column rather than shown
                ' separately.
                MapaResumoRow.tCANtDesc = Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(i).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(i).Item("Cancelados").ToString)
                MapaResumoRow.tContabil = DT.Tables("MapaResumoSat").Rows(i).Item("ValorContabil").ToString.Trim
                MapaResumoRow.tSUBST = DT.Tables("MapaResumoSat").Rows(i).Item("Substrib").ToString.Trim
                MapaResumoRow.tISENTO = DT.Tables("MapaResumoSat").Rows(i).Item("Isento").ToString.Trim
                MapaResumoRow.tNTrib = DT.Tables("MapaResumoSat").Rows(i).Item("NaoTrib").ToString.Trim
                MapaResumoRow.tISS = DT.Tables("MapaResumoSat").Rows(i).Item("ISS").ToString.Trim
                MapaResumoRow.tDebitado = Funcoes.MyVal(DT.Tables("MapaResumoSat").Rows(i).Item("TotalICMS").ToString.Trim)
                ' CDate parses using the current culture. One unparseable DataEmissao throws and
                ' aborts the whole report.
                MapaResumoRow.DataMovimento = CDate(DT.Tables("MapaResumoSat").Rows(i).Item("DataEmissao").ToString)
                MapaResumoRow.tOutro = DT.Tables("MapaResumoSat").Rows(i).Item("Base2").ToString
                MapaResumoRow.t07 = DT.Tables("MapaResumoSat").Rows(i).Item("Base1").ToString
                MapaResumoRow.t12 = DT.Tables("MapaResumoSat").Rows(i).Item("Base4").ToString.Trim
                MapaResumoRow.t18 = DT.Tables("MapaResumoSat").Rows(i).Item("Base5").ToString.Trim
                MapaResumoRow.t25 = DT.Tables("MapaResumoSat").Rows(i).Item("Base6").ToString.Trim
                MapaResumoRow.t11 = DT.Tables("MapaResumoSat").Rows(i).Item("Base7").ToString
                MapaResumoRow.t08 = DT.Tables("MapaResumoSat").Rows(i).Item("Base3").ToString
                MapaResumoRow.tDinheiro = DT.Tables("MapaResumoSat").Rows(i).Item("Dinheiro").ToString.Trim
                MapaResumoRow.tOutroMeio = DT.Tables("MapaResumoSat").Rows(i).Item("Outros").ToString.Trim
                ' Every row is assigned PDV 1, whichever device the serial number names.
                MapaResumoRow.PDV = 1
                MapaResumoRow.Identificacao = CaixaEntrada
                MapaResumoRow.Nome = NomeCaixaEntrada
                dtRel.Rows.Add(MapaResumoRow)
            Next i

            dv = New DataView(dtRel)
            dv.Sort = "DataMovimento"

            '-----------------------------------------------------------
            dtSub = New Relatorio.MapaResumoSubDataTable
            dtRel.Namespace = "MapaResumoSubSat"

            For i = 0 To DT.Tables("TabelaSub").Rows.Count - 1
                MapaSubRow = dtSub.NewRow
                MapaSubRow.NroFabricacao = DT.Tables("TabelaSub").Rows(i).Item("NSerieSat").ToString.Trim
                MapaSubRow.COOCuponsPrimeiro = DT.Tables("TabelaSub").Rows(i).Item("PrimeiroCFe").ToString
                MapaSubRow.COOCuponsUltimo = DT.Tables("TabelaSub").Rows(i).Item("UltimoCFe").ToString
                MapaSubRow.tDia = DT.Tables("TabelaSub").Rows(i).Item("Movimento").ToString.Trim
                MapaSubRow.tCANtDESC = Funcoes.MyVal(DT.Tables("TabelaSub").Rows(i).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("TabelaSub").Rows(i).Item("Cancelados").ToString)
                MapaSubRow.tContabil = DT.Tables("TabelaSub").Rows(i).Item("ValorContabil").ToString.Trim
                MapaSubRow.tSUBST = DT.Tables("TabelaSub").Rows(i).Item("Substrib").ToString.Trim
                MapaSubRow.tISENTO = DT.Tables("TabelaSub").Rows(i).Item("Isento").ToString.Trim
                MapaSubRow.tNTrib = DT.Tables("TabelaSub").Rows(i).Item("Naotrib").ToString.Trim
                MapaSubRow.tISS = DT.Tables("TabelaSub").Rows(i).Item("ISS").ToString.Trim
                MapaSubRow.tDebitado = Funcoes.MyVal(DT.Tables("TabelaSub").Rows(i).Item("TotalICMS").ToString)
                MapaSubRow.tOutro = DT.Tables("TabelaSub").Rows(i).Item("Base2").ToString
                MapaSubRow.t07 = DT.Tables("TabelaSub").Rows(i).Item("Base1").ToString
                MapaSubRow.t12 = DT.Tables("TabelaSub").Rows(i).Item("Base4").ToString.Trim
                MapaSubRow.t18 = DT.Tables("TabelaSub").Rows(i).Item("Base5").ToString.Trim
                MapaSubRow.t25 = DT.Tables("TabelaSub").Rows(i).Item("Base6").ToString.Trim
                MapaSubRow.t11 = DT.Tables("TabelaSub").Rows(i).Item("Base7").ToString
                MapaSubRow.t08 = DT.Tables("TabelaSub").Rows(i).Item("Base3").ToString
                MapaSubRow.tDinheiro = DT.Tables("TabelaSub").Rows(i).Item("Dinheiro").ToString.Trim
                MapaSubRow.tOutroMeio = DT.Tables("TabelaSub").Rows(i).Item("Outros").ToString.Trim
                MapaSubRow.PDV = 1
                dtSub.Rows.Add(MapaSubRow)
            Next i


            ' Both tables go into one DataSet so the report and the subreport can each find theirs
            ' by name.
            DS = New DataSet
            DS.Tables.Add(dtSub)
            DS.Tables.Add(dtRel)


            rptMapaResumoSUB = New rptSAT_MapaResumoSUB


            myReport = New ReportClass
            rptMapaResumo = New rptSAT_MapaResumo

            ' The typed report supplies the layout. The rest of the method works through the
            ' ReportClass base.
            myReport = rptMapaResumo
            ' The main report and the subreport are bound by table name. The typed tables' names
            ' must match these strings. DataSet name lookup ignores case when only one table
            ' matches, so "MapaResumoSUB" can find a table named "MapaResumoSub".
            myReport.SetDataSource(DS.Tables("MapaResumo"))
            ' The subreport is found by its embedded file name. Renaming it in the main layout
            ' makes every Subreports("rptSAT_MapaResumoSUB.rpt") lookup in this method fail.
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").SetDataSource(DS.Tables("MapaResumoSUB"))
            myReport.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT'"

            myReport.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            myReport.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco & "'"
            ' Crystal formula text is formula syntax, so each string value is wrapped in single
            ' quotes. Apostrophes are stripped from the name here because one inside it would end
            ' the literal early.
            myReport.DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            myReport.DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            If Quebras <> "" Then myReport.DataDefinition.FormulaFields("Quebra").Text = "'" & Quebras & "'"

            ' The comparison is exact and case-sensitive. Any value other than "S", including
            ' Nothing, takes the else branch.
            If RegimeEspecialICMS2 = "S" Then
                myReport.DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
                myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
            Else
                myReport.DataDefinition.FormulaFields("aliq2").Text = "'3.20%'"
            End If
            ' Unlike aliq2, aliq3 is always written to both the main report and the subreport.
            If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringMYGASGER, CaixaEntrada) = True Then
                myReport.DataDefinition.FormulaFields("aliq3").Text = "'32%'"
                myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq3").Text = "'32%'"
            Else
                myReport.DataDefinition.FormulaFields("aliq3").Text = "'8%'"
                myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq3").Text = "'8%'"
            End If


            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Title").Text = "'Relatório Auxiliar de Faturamento SAT por Equipamento '"
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco & "'"
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            ' The subreport's formula is named "Quebras" while the main report's is "Quebra". Each
            ' name must match its own layout. When Quebras is empty, both keep their layout
            ' defaults.
            If Quebras <> "" Then myReport.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Quebras").Text = "'" & Quebras & "'"

            rptTela = New rptViewer
            rptTela.rptDocument = myReport
            ' The viewer is modal, so this call returns only after the user closes it.
            rptTela.ShowDialog()

        Catch ex As Exception
            ' The exception is replaced by a new Exception that carries only the message. Callers
            ' see the text but not the original type or stack.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Public Sub RelCredOutorgado(ByVal Entrada As Boolean)

        Dim DS As DataSet
        Dim Mensagem As String = "Deseja imprimir o Relatório de Proudutos com Crédito Outorgado?"
        Dim Ano, Mes As String

        ' Answering No returns before the Try, so nothing is built and the Finally never runs.
        If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try

            ' The month is padded to two digits and the year to four, so March 2024 gives "03" and
            ' "2024".
            Mes = Format(dtpCompetencia.Value.Month, "00")
            Ano = Format(dtpCompetencia.Value.Year, "0000")

            If Entrada = True Then

                Dim myReport As ReportClass
                Dim rptMapaResumo As rpt_CreditoOutorgado_Entrada
                Dim rptTela As rptViewer


                Dim DTCRED_OUTORGADO As Relatorio.DIVERGENCIASDataTable
                Dim dtRowCRED_OUTORGADO As Relatorio.DIVERGENCIASRow


                DTCRED_OUTORGADO = New Relatorio.DIVERGENCIASDataTable
                DTCRED_OUTORGADO.Namespace = "Divergencias"

                Dim Diferenca As Decimal = 0

                ' Every row of the grid is copied, and each listed column must exist. When the
                ' grid allows adding rows, Rows.Count includes the blank new row, and its cells
                ' hold Nothing, so ToString throws. That exception is caught below.
                For i As Integer = 0 To dtg.Rows.Count - 1

                    dtRowCRED_OUTORGADO = DTCRED_OUTORGADO.NewRow

                    ' This joins the document number and the participant code with 20 spaces
                    ' between them. For example, "123" and "P01" give "123", then 20 spaces, then
                    ' "P01".
                    dtRowCRED_OUTORGADO.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(i).Cells("COD_PART").Value.ToString
                    ' This keeps the first three characters of the activity text, and shorter text
                    ' is kept whole. For example, "102 - Comércio" gives "102".
                    dtRowCRED_OUTORGADO.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3)
                    dtRowCRED_OUTORGADO.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
                    dtRowCRED_OUTORGADO.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
                    dtRowCRED_OUTORGADO.R150_PART_NOME = dtg.Rows(i).Cells("RazaoSocial").Value.ToString
                    dtRowCRED_OUTORGADO.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                    dtRowCRED_OUTORGADO.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString
                    dtRowCRED_OUTORGADO.C170_DESCR_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString
                    dtRowCRED_OUTORGADO.C170_CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString
                    ' Several target fields are filled from differently named grid columns, here
                    ' and in CST_ICMS, DIFERENCA and VL_ITEM below. What each one shows is decided
                    ' by the report layout.
                    dtRowCRED_OUTORGADO.XML_CSTPis = dtg.Rows(i).Cells("XML_CST_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.C170_VL_BC_ICMS = dtg.Rows(i).Cells("XML_VL_BC_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.C170_ALIQ_ICMS = dtg.Rows(i).Cells("XML_ALIQ_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("XML_ALIQ_REDUC").Value.ToString
                    dtRowCRED_OUTORGADO.C170_VL_ICMS = dtg.Rows(i).Cells("XML_VL_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.XMLCST_ICMS = dtg.Rows(i).Cells("CST_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.VL_BC_ICMS_CADPROD = dtg.Rows(i).Cells("VL_BC_ICMS").Value.ToString
                    ' This column is always zero in the entrada report.
                    dtRowCRED_OUTORGADO.CADPROD_ICMSREDUCOPEINT = 0.0
                    dtRowCRED_OUTORGADO.C170_ALIQ_ICMS_CADPROD = dtg.Rows(i).Cells("ALIQ_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.VL_ICMS_CADPROD = dtg.Rows(i).Cells("VL_ICMS").Value.ToString
                    dtRowCRED_OUTORGADO.VL_ESTORNO = dtg.Rows(i).Cells("DIFERENCA").Value.ToString 'Diferença

                    dtRowCRED_OUTORGADO.R200_COD_NCM = dtg.Rows(i).Cells("COD_NCM").Value.ToString
                    dtRowCRED_OUTORGADO.C170_VL_COFINS = dtg.Rows(i).Cells("VL_ITEM").Value.ToString

                    DTCRED_OUTORGADO.Rows.Add(dtRowCRED_OUTORGADO)
                Next

                DS = New DataSet
                DS.Tables.Add(DTCRED_OUTORGADO)

                myReport = New ReportClass
                rptMapaResumo = New rpt_CreditoOutorgado_Entrada

                myReport = rptMapaResumo
                myReport.SetDataSource(DS)
                myReport.DataDefinition.FormulaFields("Title").Text = "'1 - Divergências ICMS do XML versus Escrituração - Crédito Outorgado -  ENTRADA'"
                ' The header labels the VL_ESTORNO column, which carries the grid's DIFERENCA
                ' value.
                myReport.DataDefinition.FormulaFields("HEADER").Text = "'Diferença'"

                ' An empty grid still produces a report. Only this message marks it as having no
                ' data.
                If DTCRED_OUTORGADO.Rows.Count = 0 Then
                    myReport.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
                End If
                myReport.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
                myReport.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

                rptTela = New rptViewer
                rptTela.rptDocument = myReport
                rptTela.ShowDialog()

            Else

                Dim DTRelSaida As Relatorio.CRED_OUTORGADODataTable
                Dim dtRowSaida As Relatorio.CRED_OUTORGADORow

                DTRelSaida = New Relatorio.CRED_OUTORGADODataTable
                DTRelSaida.Namespace = "CredOutorgado"

                For i As Integer = 0 To dtg.Rows.Count - 1
                    dtRowSaida = DTRelSaida.NewRow

                    dtRowSaida.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                    dtRowSaida.NroFabricacao = dtg.Rows(i).Cells("NR_SAT").Value.ToString.Trim
                    dtRowSaida.VL_ITEM = dtg.Rows(i).Cells("VL_ITEM").Value.ToString.Trim
                    dtRowSaida.VL_BC_ICMS = dtg.Rows(i).Cells("VL_BC_ICMS").Value.ToString.Trim

                    dtRowSaida.ALI_ICMS = dtg.Rows(i).Cells("ALIQ_ICMS").Value.ToString.Trim
                    dtRowSaida.ALIQ = dtg.Rows(i).Cells("Aliq").Value.ToString.Trim
                    ' IIf evaluates both branches and returns Object. An empty cell becomes 0, and
                    ' otherwise the trimmed text is converted when it is assigned to the typed
                    ' column. For example, "" gives 0 and "12.50" gives 12.50.
                    dtRowSaida.VL_BC = IIf(dtg.Rows(i).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim = "", 0, dtg.Rows(i).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim)
                    dtRowSaida.VL_ICMS_Extorno = IIf(dtg.Rows(i).Cells("ValorEstorno").Value.ToString.Trim = "", 0, dtg.Rows(i).Cells("ValorEstorno").Value.ToString.Trim)
                    dtRowSaida.VL_ICMS = IIf(dtg.Rows(i).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(i).Cells("VL_ICMS").Value.ToString.Trim)

                    dtRowSaida.DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    dtRowSaida.CST = dtg.Rows(i).Cells("CST_ICMS").Value.ToString.Trim
                    dtRowSaida.DESCRI_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    dtRowSaida._NUM_DOC_COO = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    dtRowSaida.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                    dtRowSaida.CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    dtRowSaida.COD_NCM = dtg.Rows(i).Cells("COD_NCM").Value.ToString.Trim
                    dtRowSaida.XML_ReducaoBaseICMS = dtg.Rows(i).Cells("XML_ReducaoBaseICMS").Value.ToString.Trim

                    DTRelSaida.Rows.Add(dtRowSaida)
                Next


                DS = New DataSet
                DS.Tables.Add(DTRelSaida)

                Dim myReport As ReportClass
                Dim rptMapaResumo As rpt_CreditoOutorgado_Saida
                Dim rptTela As rptViewer


                myReport = New ReportClass
                rptMapaResumo = New rpt_CreditoOutorgado_Saida

                myReport = rptMapaResumo
                myReport.SetDataSource(DS)

                myReport.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
                myReport.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório de Crédito Outorgado - " & cmbTipoDocumento.Text.Trim & "'"
                myReport.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada & "'"

                rptTela = New rptViewer
                rptTela.rptDocument = myReport
                rptTela.ShowDialog()

            End If

        Catch ex As Exception
            ' Errors are shown to the user here and not rethrown, unlike in MapaResumoSAT.
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally
            ' DB must be assigned before this method runs. This Finally dereferences it on every
            ' path past the prompt, including the entrada and saída paths that never use it, and
            ' an exception thrown here escapes the Catch.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
