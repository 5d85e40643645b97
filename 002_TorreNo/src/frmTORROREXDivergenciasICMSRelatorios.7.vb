Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints every grid row as one line of the complementary-invoice report, with CIAP for
    ''' Entrada.
    ''' </summary>
    Sub RelComplementarCIAP()

        Dim Titulo As String
        ' "(Saída)" is added only when the document type contains "Saída". "Entrada" adds the CIAP
        ' suffix instead.
        Titulo = "5 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
        If cmbTipoDocumento.Text.Contains("Entrada") Then Titulo = Titulo & " e CIAP (Entrada)"
        If btnComplementarCIAP.Checked Then
            ' Only this exact menu text selects the "9" title, so renaming the menu item brings
            ' back the "5" title. The "9" title also drops the CIAP suffix, even for Entrada.
            If btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22" Then
                Titulo = "9 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
            End If
        End If


        Dim DTE113Table As New Relatorio.DTE113DataTable
        Dim DTE113Row As Relatorio.DTE113Row
        DTE113Table.Namespace = "DTE113"

        For X = 0 To dtg.Rows.Count - 1

            DTE113Row = DTE113Table.NewRow()

            If cmbTipoDocumento.Text.Contains("Saída") Then
                DTE113Row.NumeroOrdem = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            Else
                ' For Entrada the key is the partner code, 20 spaces, then the document number.
                ' For example, "F01" and "77" give "F01" + 20 spaces + "77", so the key starts
                ' with the partner.
                DTE113Row.NumeroOrdem = dtg.Rows(X).Cells("COD_PART").Value.ToString & Space(20) & dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            End If

            ' The cell text is parsed as a Date in the current culture and printed day first.
            DTE113Row.DT_DOC = Format(CType(dtg.Rows(X).Cells("DT_DOC").Value.ToString, Date), "dd/MM/yyyy")
            DTE113Row.NUM_DOC = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DTE113Row.COD_PART = dtg.Rows(X).Cells("COD_PART").Value.ToString
            DTE113Row.NOM_PART = dtg.Rows(X).Cells("R150_PART_NOME").Value.ToString
            DTE113Row.COD_ITEM = dtg.Rows(X).Cells("C170_COD_ITEM").Value.ToString
            DTE113Row.DESCR_COMPL = dtg.Rows(X).Cells("C170_DESCR_COMPL").Value.ToString
            DTE113Row.CFOP = dtg.Rows(X).Cells("C170_CFOP").Value.ToString
            ' CType from String parses with the current culture and throws on an empty string, so
            ' these cells must hold numbers. This loop runs before the Try, so such an exception
            ' reaches the caller.
            DTE113Row.VL_OPR = CType(dtg.Rows(X).Cells("VL_OPR").Value.ToString, Decimal)
            DTE113Row.CST_ICMS_ = dtg.Rows(X).Cells("C170_CST_ICMS").Value.ToString
            DTE113Row.VL_AJ_ITEM = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
            DTE113Row.ALIQ_PART = CType(dtg.Rows(X).Cells("C170_ALIQ_ICMS").Value.ToString, Decimal)
            DTE113Row.VL_ICMS = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)
            DTE113Row.VL_BC_ICMS_ST = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS_ST").Value.ToString, Decimal)
            DTE113Row.VL_ICMS_ST = CType(dtg.Rows(X).Cells("C170_VL_ICMS_ST").Value.ToString, Decimal)
            ' This column is optional. Without it, DescricaoEvento stays unset.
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
            ' The formula text is compiled by Crystal, so the value is wrapped in single quotes. A
            ' single quote inside CaixaEntrada or NomeCaixaEntrada would end the literal early.
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            ' The month is padded to two digits and the year to four, so month 3 prints as "03"
            ' before the year.
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            ' An empty grid still opens the report, which shows this message instead of rows.
            If DTE113Table.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmRel As New rptViewer
            frmRel.rptDocument = Relatorio
            ' The viewer is modal, so this call returns only after the user closes it.
            frmRel.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Feeds the DIVERGENCIAS table and its layout from the same grid as RelComplementarCIAP. Its
    ''' title never takes the "9" variant.
    ''' </summary>
    Sub RelComplementarCIAPEntrada()
        Dim Titulo As String
        Titulo = "5 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
        If cmbTipoDocumento.Text.Contains("Entrada") Then Titulo = Titulo & " e CIAP (Entrada)"

        Dim DIVERGENCIASTable As New Relatorio.DIVERGENCIASDataTable
        Dim DIVERGENCIASRow As Relatorio.DIVERGENCIASRow
        DIVERGENCIASTable.Namespace = "Divergencias"

        For X = 0 To dtg.Rows.Count - 1

            DIVERGENCIASRow = DIVERGENCIASTable.NewRow()

            ' Uses the same key as the Entrada branch above: partner code, 20 spaces, document
            ' number.
            DIVERGENCIASRow.ECF_FAB = dtg.Rows(X).Cells("COD_PART").Value.ToString & Space(20) & dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DIVERGENCIASRow.DT_DOC = Format(CType(dtg.Rows(X).Cells("DT_DOC").Value.ToString, Date), "dd/MM/yyyy")
            DIVERGENCIASRow.NUM_DOC = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DIVERGENCIASRow.COD_PART = dtg.Rows(X).Cells("COD_PART").Value.ToString
            DIVERGENCIASRow.R150_PART_NOME = dtg.Rows(X).Cells("R150_PART_NOME").Value.ToString


            DIVERGENCIASRow.COD_ITEM = dtg.Rows(X).Cells("C170_COD_ITEM").Value.ToString
            DIVERGENCIASRow.C170_DESCR_COMPL = dtg.Rows(X).Cells("C170_DESCR_COMPL").Value.ToString
            DIVERGENCIASRow.C481_CST_COFINS = dtg.Rows(X).Cells("C170_CFOP").Value.ToString
            DIVERGENCIASRow.CALC_PIS = CType(dtg.Rows(X).Cells("VL_OPR").Value.ToString, Decimal)

            ' Values taken from the invoice XML columns.
            DIVERGENCIASRow.XML_CSTPis = dtg.Rows(X).Cells("XML_C170_CST_ICMS").Value.ToString
            DIVERGENCIASRow.XMLCST_ICMS = dtg.Rows(X).Cells("C170_CST_ICMS").Value.ToString

            DIVERGENCIASRow.C170_VL_BC_ICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_BC_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_VL_ICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_ALIQ_ICMS = CType(dtg.Rows(X).Cells("XML_C170_ALIQ_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.XML_REDUCAOBASEICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_BC_ICMS_ST").Value.ToString, Decimal)
            DIVERGENCIASRow.C481_ALIQ_PIS = dtg.Rows(X).Cells("XML_C170_VL_ICMS_ST").Value.ToString

            ' Values taken from the SPED C170 columns, kept beside the XML values above.
            DIVERGENCIASRow.VL_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_ALIQ_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.VL_BC_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_ALIQ_ICMS").Value.ToString, Decimal)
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
            ' This layout names its title formula "Title", not "Titulo". The name must match the
            ' field defined in the report.
            Relatorio.DataDefinition.FormulaFields("Title").Text = Funcoes.aspas(Titulo)
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            If DIVERGENCIASTable.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmRel As New rptViewer
            frmRel.rptDocument = Relatorio
            frmRel.ShowDialog()


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints every grid row as one line of the small-business credit report, choosing the RJ
    ''' layout when UF is "RJ".
    ''' </summary>
    Sub RelCreditoSimplesNacional()
        Dim Titulo As String
        Titulo = "6 - Relatório de Crédito Simples Nacional (Entrada) - SPED"

        ' The loop runs inside the Try, so one bad cell stops the whole report and shows its
        ' message.
        Try


            Dim DTE113Table As New Relatorio.DTE113DataTable
            Dim DTE113Row As Relatorio.DTE113Row
            DTE113Table.Namespace = "DTE113"

            For X = 0 To dtg.Rows.Count - 1

                DTE113Row = DTE113Table.NewRow()

                ' This report reverses that key and puts the document number before the partner
                ' code.
                DTE113Row.NumeroOrdem = dtg.Rows(X).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(X).Cells("COD_PART").Value.ToString
                DTE113Row.DT_DOC = Format(CType(dtg.Rows(X).Cells("DT_DOC").Value.ToString, Date), "dd/MM/yyyy")
                DTE113Row.NUM_DOC = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
                DTE113Row.COD_PART = dtg.Rows(X).Cells("COD_PART").Value.ToString
                DTE113Row.NOM_PART = dtg.Rows(X).Cells("R150_PART_NOME").Value.ToString
                DTE113Row.COD_ITEM = dtg.Rows(X).Cells("C170_COD_ITEM").Value.ToString
                DTE113Row.DESCR_COMPL = dtg.Rows(X).Cells("C170_DESCR_COMPL").Value.ToString
                DTE113Row.CFOP = dtg.Rows(X).Cells("C170_CFOP").Value.ToString
                If dtg.Columns.Contains("XML_CFOPItem") Then DTE113Row.COD_SIT = dtg.Rows(X).Cells("XML_CFOPItem").Value.ToString
                DTE113Row.AliquotaSN = CType(dtg.Rows(X).Cells("AliquotaSN").Value.ToString, Decimal)
                DTE113Row.CreditoSN = dtg.Rows(X).Cells("CreditoSN").Value.ToString
                DTE113Row.DiferencaSN = CType(dtg.Rows(X).Cells("DiferencaSN").Value.ToString, Decimal)

                ' An empty cell is skipped, so the field stays unset instead of the conversion
                ' throwing.
                If dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString <> "" Then DTE113Row.VL_BC_ICMS_ST = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
                If dtg.Columns.Contains("AliqCredICMSSimplesNac_XML") Then
                    If dtg.Rows(X).Cells("AliqCredICMSSimplesNac_XML").Value.ToString <> "" Then
                        DTE113Row.ALIQ_ST = CType(dtg.Rows(X).Cells("AliqCredICMSSimplesNac_XML").Value.ToString, Decimal)
                    End If
                End If
                DTE113Row.SER = dtg.Rows(X).Cells("RegimeTributario").Value.ToString
                If dtg.Columns.Contains("E113") Then
                    DTE113Row.E113 = dtg.Rows(X).Cells("E113").Value.ToString
                    ' Only an exact uppercase "S" fills VL_Diferenca. Any other value leaves it
                    ' unset.
                    If dtg.Rows(X).Cells("E113").Value.ToString = "S" Then
                        DTE113Row.VL_Diferenca = CType(dtg.Rows(X).Cells("ValorCredICMSSimplesNac").Value.ToString, Decimal)
                    End If
                    DTE113Row.CFOP_ITEM = dtg.Rows(X).Cells("OrigemTela").Value.ToString
                End If
                If dtg.Columns.Contains("ValorICMSSimplesNac_XML") Then
                    If dtg.Rows(X).Cells("ValorICMSSimplesNac_XML").Value.ToString <> "" Then
                        DTE113Row.VL_OPR = CType(dtg.Rows(X).Cells("ValorICMSSimplesNac_XML").Value.ToString, Decimal)
                    End If
                End If
                If dtg.Columns.Contains("C170_VL_BC_ICMS") Then
                    DTE113Row.VL_BC_ICMS_Calc = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
                End If
                DTE113Row.VL_ICMS = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)

                If dtg.Columns.Contains("ProdutoInsumoConsumoCreditoICMS") Then
                    DTE113Row.ConvenioProtocolo = dtg.Rows(X).Cells("ProdutoInsumoConsumoCreditoICMS").Value.ToString
                End If
                ' OrigemTela "13" fills the reversal amount from the item ICMS, and "14" fills the
                ' amount to credit. Any other origin leaves both unset. This column is read
                ' without a Contains check, so the grid must have it.
                If dtg.Rows(X).Cells("OrigemTela").Value.ToString = "13" Then
                    DTE113Row.VL_ICMS_Estorno = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)
                ElseIf dtg.Rows(X).Cells("OrigemTela").Value.ToString = "14" Then
                    DTE113Row.VL_Creditar = CType(dtg.Rows(X).Cells("ValorCredICMSSimplesNac").Value.ToString, Decimal)
                End If
                DTE113Row.DiferencaTotal = CType(dtg.Rows(X).Cells("Diferenca").Value.ToString, Decimal)

                If dtg.Columns.Contains("AliqCredICMSSimplesNac") Then
                    DTE113Row.ICMSAliqFinalOpeIntVar = CType(dtg.Rows(X).Cells("AliqCredICMSSimplesNac").Value.ToString, Decimal)
                End If

                DTE113Table.Rows.Add(DTE113Row)
            Next

            Dim TabelaCompleta As New DataSet
            TabelaCompleta.Tables.Add(DTE113Table)


            Dim Relatorio As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt As New rpt_Diverge_CreditoSimplesNacional_Entrada
            Dim rptRJ As New rpt_Diverge_CreditoSimplesNacional_Entrada_RJ
            ' Both layouts are built and only one is used. The "RJ" match is exact and
            ' case-sensitive.
            If UF = "RJ" Then
                Relatorio = rptRJ
            Else
                Relatorio = rpt
            End If
            DirectCast(Relatorio, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(TabelaCompleta)
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Relatorio.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
            ' RJ shows this total under C197, and every other state under E113.
            If UF = "RJ" Then
                Relatorio.DataDefinition.FormulaFields("ColumnTitle").Text = "'Total C197 (Origem tela 13)'"
            Else
                Relatorio.DataDefinition.FormulaFields("ColumnTitle").Text = "'Total E113 (Origem tela 13)'"
            End If

            If DTE113Table.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmRel As New rptViewer
            frmRel.rptDocument = Relatorio
            frmRel.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub
End Class
