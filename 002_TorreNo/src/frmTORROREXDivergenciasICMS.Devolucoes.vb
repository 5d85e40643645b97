' Builds a Crystal report from the rows currently shown in the form's grid dtg and displays it in
' a modal viewer, for one of several ICMS divergence reports selected by the Relatorio key, which
' is compared against button names. The steps run in a fixed order: choose the title and
' sub-message, copy every grid row into a typed DataTable inside a new DataSet, pick the report
' class, set its formula fields, show it, then close and dispose all report objects. The carne
' entries report uses the RelCarneEntradas table and every other key uses DTE113. Optional grid
' columns are probed with Columns.Contains, so one loop serves grids with different column sets.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREX
Imports System.Data.OleDb
Imports RaldaTor.BancoDeDados
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relatorio is matched by exact, case-sensitive string comparison, so a key that matches none
    ''' of the tests keeps the default title 6, fills DTE113 and is shown with the default
    ''' observation report. Any exception from parsing, a missing grid column or the report engine
    ''' is caught at the end and shown as a message box, so callers never see it.
    ''' </summary>
    Sub RelDevolucao(ByVal Relatorio As String)

        Try

            ' Mensagem goes into the SubMensagem formula, so it must be either empty or already a
            ' quoted Crystal string literal. Only the carne entries branch fills it, with the
            ' quotes built in.
            Dim Mensagem As String = ""

            Dim Cabeçalho As String = ""

            ' The default title also acts as a marker. The observation block further down compares
            ' Titulo to this exact text to detect that no other report key changed it.
            Dim Titulo As String = "6 - Relatório dos Itens de Devolução XML x Cadastro"

            ' The title tests are independent If statements rather than ElseIf, but the keys are
            ' distinct, so at most one of them changes the title.
            If Relatorio = "btnDevolucao_ST" Then Titulo = "7 - Relatório dos itens de devolução ICMS Próprio XML ( Com ST no Cadastro) "

            If Relatorio = "btnEstornoICMSProprio" Then Titulo = "Relatório de Estorno de ICMS Próprio ( Operações Interestaduais )"

            If Relatorio = "btnDevolucao_ProdutosComST" Then Titulo = "8 - Relatório dos Itens de Devolução XML ( Produtos com ST )"

            If Relatorio = "btnNFsVendasCarne" Then Titulo = "11 - Relatório de Saídas x Cadastro (Carne)"

            If Relatorio = "btnNFsVendasCarneEntradas" Then

                Titulo = "9 - Relatório de Entradas XML x Cadastro (Carne)"
                ' IIf evaluates both branches and returns Object, which is concatenated here. The
                ' checked option picks "Emissão", otherwise "Apuração", and the surrounding single
                ' quotes make the result a valid formula string.
                Mensagem = "'Vigência de acordo com a data de" & IIf(OptNFsVendasCarneEmissao.Checked = True, " Emissão.'", " Apuração.'")
                Cabeçalho = "'Vigência de acordo com a data de" & IIf(OptNFsVendasCarneEmissao.Checked = True, " Emissão.'", " Apuração.'")

            End If

            'Carrega o data Dataset
            Dim ds As New DataSet

            If Relatorio = "btnNFsVendasCarneEntradas" Then

                ' The carne entries report has its own column layout, so it gets its own typed
                ' table. Its Namespace must match the one the report was designed against, or the
                ' data source will not bind.
                Dim Vtable As New Relatorio.RelCarneEntradasDataTable

                Vtable.Namespace = "RelCarneEntradas"

                Dim rowsrelCarneEntradas As Relatorio.RelCarneEntradasRow

                For CONT As Integer = 0 To dtg.Rows.Count - 1

                    rowsrelCarneEntradas = Vtable.NewRow

                    ' CDate parses the cell text using the current culture, and the result is
                    ' rewritten as day/month/year text. An empty or unparsable cell throws and
                    ' aborts the whole report through the Catch.
                    rowsrelCarneEntradas.Emissao = Format(CDate(dtg.Rows(CONT).Cells.Item("Emissao").Value.ToString), "dd/MM/yyyy")
                    rowsrelCarneEntradas.Numero = dtg.Rows(CONT).Cells.Item("Numero").Value.ToString
                    rowsrelCarneEntradas.Emitente = dtg.Rows(CONT).Cells.Item("Emitente").Value.ToString
                    rowsrelCarneEntradas.RazaoSocial = dtg.Rows(CONT).Cells.Item("RazaoSocial").Value.ToString
                    rowsrelCarneEntradas.Atividade = dtg.Rows(CONT).Cells.Item("Atividade").Value.ToString
                    rowsrelCarneEntradas.CodigoProduto = dtg.Rows(CONT).Cells.Item("CodigoProduto").Value.ToString
                    rowsrelCarneEntradas.Descricao = dtg.Rows(CONT).Cells.Item("Descricao").Value.ToString
                    rowsrelCarneEntradas.XML_CFOP = dtg.Rows(CONT).Cells.Item("CFOP").Value.ToString
                    rowsrelCarneEntradas.XML_CST = dtg.Rows(CONT).Cells.Item("CST_XML").Value.ToString
                    ' FormatNumber keeps 2 decimals, forces a leading zero, uses no parentheses
                    ' for negatives and groups digits, all in the current culture. For example,
                    ' 1234.5 becomes "1,234.50" under en-US. A non-numeric cell throws.
                    rowsrelCarneEntradas.XML_VL_BASE = FormatNumber(dtg.Rows(CONT).Cells.Item("VL_BASE_XML").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.XML_ALIQ = FormatNumber(dtg.Rows(CONT).Cells.Item("ALIQ_ICMS_XML").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.XML_REDUC = FormatNumber(dtg.Rows(CONT).Cells.Item("ALIQ_REDUC_XML").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.XML_VL_ICMS = FormatNumber(dtg.Rows(CONT).Cells.Item("VL_ICMS_XML").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.CADPROD_CST = dtg.Rows(CONT).Cells.Item("CADPROD_CST").Value.ToString
                    rowsrelCarneEntradas.CADPROD_VL_BASE = FormatNumber(dtg.Rows(CONT).Cells.Item("VL_BASE_CADPROD").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.CADPROD_ALIQ = FormatNumber(dtg.Rows(CONT).Cells.Item("ALIQ_ICMS_CADPROD").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.CADPROD_REDUC = FormatNumber(dtg.Rows(CONT).Cells.Item("ALIQ_REDUC_CADPROD").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.CADPROD_VL_ICMS = FormatNumber(dtg.Rows(CONT).Cells.Item("VL_ICMS_CADPROD").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.CADPROD_VL_ICMS_PAUTA = FormatNumber(dtg.Rows(CONT).Cells.Item("PAUTA_CADPROD").Value.ToString, 2, TriState.True, TriState.False, TriState.True)
                    rowsrelCarneEntradas.DIFERENCA = FormatNumber(dtg.Rows(CONT).Cells.Item("DIFERENCA").Value.ToString, 2, TriState.True, TriState.False, TriState.True)

                    ' Observacao is copied only when the grid has that column, so the same code
                    ' works for grids built with or without it.
                    If dtg.Columns.Contains("Observacao") = True Then
                        rowsrelCarneEntradas.Observacao = dtg.Rows(CONT).Cells.Item("Observacao").Value.ToString
                    End If

                    Vtable.Rows.Add(rowsrelCarneEntradas)

                Next

                ds.Tables.Add(Vtable)

            Else

                ' Every key except carne entries fills DTE113, including the carne sales key
                ' btnNFsVendasCarne. The grid must therefore supply each column read
                ' unconditionally below, or the lookup fails.
                Dim Vtable As New Relatorio.DTE113DataTable

                Vtable.Namespace = "DTE113"

                Dim rowsE113 As Relatorio.DTE113Row

                For CONT As Integer = 0 To dtg.Rows.Count - 1

                    rowsE113 = Vtable.NewRow

                    ' Unlike the carne table, most DTE113 numeric fields are stored as Decimal
                    ' through CType on the cell text, so formatting is left to the report. Empty
                    ' text there throws.
                    rowsE113.DT_DOC = Format(CDate(dtg.Rows(CONT).Cells.Item("DT_DOC").Value.ToString), "dd/MM/yyyy")

                    rowsE113.NUM_DOC = dtg.Rows(CONT).Cells.Item("NUM_DOC").Value.ToString

                    rowsE113.COD_PART = dtg.Rows(CONT).Cells.Item("COD_PART").Value.ToString

                    rowsE113.NOM_PART = dtg.Rows(CONT).Cells.Item("R150_PART_NOME").Value.ToString

                    rowsE113.COD_ITEM = dtg.Rows(CONT).Cells.Item("C170_COD_ITEM").Value.ToString

                    rowsE113.DESCR_COMPL = dtg.Rows(CONT).Cells.Item("C170_DESCR_COMPL").Value.ToString

                    rowsE113.CFOP = dtg.Rows(CONT).Cells.Item("C170_CFOP").Value.ToString

                    rowsE113.CST_ICMS_ = dtg.Rows(CONT).Cells.Item("C170_CST_ICMS").Value.ToString
                    ' When the form's btnDevolucao option is checked and the grid carries the XML
                    ' CST column, the CST shown is the XML value instead of the C170 value
                    ' assigned just above.
                    If btnDevolucao.Checked = True Then
                        If dtg.Columns.Contains("XMLCST_ICMS") = True Then rowsE113.CST_ICMS_ = dtg.Rows(CONT).Cells.Item("XMLCST_ICMS").Value.ToString
                    End If

                    ' COD_SIT receives the same C170 CST value as CST_ICMS_.
                    rowsE113.COD_SIT = dtg.Rows(CONT).Cells.Item("C170_CST_ICMS").Value.ToString

                    rowsE113.VL_AJ_ITEM = CType(dtg.Rows(CONT).Cells.Item("C170_VL_BC_ICMS").Value.ToString, Decimal)

                    rowsE113.ALIQ_PART = CType(dtg.Rows(CONT).Cells.Item("C170_ALIQ_ICMS").Value.ToString, Decimal)

                    rowsE113.VL_ICMS = CType(dtg.Rows(CONT).Cells.Item("C170_VL_ICMS").Value.ToString, Decimal)

                    rowsE113.CSTVar = dtg.Rows(CONT).Cells.Item("SaidaCST").Value.ToString
                    rowsE113.ICMSAliqFinalOpeIntVar = CType(dtg.Rows(CONT).Cells.Item("AliquotaEfetivaUsadaNoCalculo").Value.ToString, Decimal)
                    rowsE113.VL_BC_ICMS_Calc = CType(dtg.Rows(CONT).Cells.Item("SaidaVL_BC_ICMS_Calc").Value.ToString, Decimal)
                    rowsE113.VL_ICMS_CalcVar = CType(dtg.Rows(CONT).Cells.Item("SaidaVL_ICMS_Calc").Value.ToString, Decimal)

                    ' ICMSReducOpeInterEst comes from a different grid column for each of these
                    ' two keys. For all other keys it is left unset.
                    If Relatorio = "btnDevolucao_ST" Then
                        rowsE113.ICMSReducOpeInterEst = CType(dtg.Rows(CONT).Cells.Item("ICMSReducOpeInterEst").Value.ToString, Decimal)
                    End If

                    If Relatorio = "btnEstornoICMSProprio" Then
                        rowsE113.ICMSReducOpeInterEst = CType(dtg.Rows(CONT).Cells.Item("CADPROD_ICMSReducOpeInt").Value.ToString, Decimal)
                    End If

                    If dtg.Columns.Contains("AliquotaEfetivaReducao") = True Then
                        rowsE113.AliquotaEfetivaReducao = CType(dtg.Rows(CONT).Cells.Item("AliquotaEfetivaReducao").Value.ToString, Decimal)
                    End If
                    If dtg.Columns.Contains("Aliq_ICMS_Estorno") = True Then
                        rowsE113.Aliq_ICMS_Estorno = CType(dtg.Rows(CONT).Cells.Item("Aliq_ICMS_Estorno").Value.ToString, Decimal)
                    End If
                    If dtg.Columns.Contains("VL_ICMS_Estorno") = True Then
                        rowsE113.VL_ICMS_Estorno = CType(dtg.Rows(CONT).Cells.Item("VL_ICMS_Estorno").Value.ToString, Decimal)
                    End If

                    If Relatorio = "btnDevolucao_ProdutosComST" Then
                        rowsE113.ConvenioProtocolo = dtg.Rows(CONT).Cells.Item("ConvenioProtocolo").Value.ToString
                    End If

                    rowsE113.VL_Diferenca = CType(dtg.Rows(CONT).Cells.Item("VL_Diferenca").Value.ToString, Decimal)
                    rowsE113.VL_Creditar = CType(dtg.Rows(CONT).Cells.Item("VL_Creditar").Value.ToString, Decimal)

                    If dtg.Columns.Contains("SAIDACSTpEstorno") = True Then
                        rowsE113.SAIDACSTpEstorno = dtg.Rows(CONT).Cells.Item("SAIDACSTpEstorno").Value.ToString

                    End If

                    rowsE113.Ativ39ICMS = dtg.Rows(CONT).Cells.Item("Ativ39ICMS").Value.ToString

                    ' VL_OPR equals VL_Creditar only when the flag cell is exactly "S". Any other
                    ' text, including "s" or an empty cell, gives zero.
                    If dtg.Columns.Contains("E113") = True Then
                        rowsE113.E113 = dtg.Rows(CONT).Cells.Item("E113").Value.ToString
                        If dtg.Rows(CONT).Cells.Item("E113").Value.ToString = "S" Then
                            rowsE113.VL_OPR = CType(dtg.Rows(CONT).Cells.Item("VL_Creditar").Value.ToString, Decimal)
                        Else
                            rowsE113.VL_OPR = Val(0)
                        End If
                    End If

                    ' A C197 flag is written into the same E113 and VL_OPR fields. If a grid
                    ' carried both columns, the C197 values would win because this block runs
                    ' second.
                    If dtg.Columns.Contains("C197") = True Then
                        rowsE113.E113 = dtg.Rows(CONT).Cells.Item("C197").Value.ToString
                        If dtg.Rows(CONT).Cells.Item("C197").Value.ToString = "S" Then
                            rowsE113.VL_OPR = CType(dtg.Rows(CONT).Cells.Item("VL_Creditar").Value.ToString, Decimal)
                        Else
                            rowsE113.VL_OPR = Val(0)
                        End If
                    End If

                    If dtg.Columns.Contains("Observacao") = True Then
                        ' Replace turns the ",." sequence into ".", so "12,." becomes "12.". The
                        ' same cleanup is applied to every observation text below.
                        rowsE113.obs1 = "Observação : " + dtg.Rows(CONT).Cells.Item("Observacao").Value.ToString.Replace(",.", ".")
                    End If
                    If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") = True Then
                        ' Writes obs1 again, so when both columns exist the CST observation
                        ' replaces the general one set just above.
                        rowsE113.obs1 = "CST : " + dtg.Rows(CONT).Cells.Item("CADPROD_CST_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                    End If
                    If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") = True Then
                        rowsE113.obs2 = "Alíquota ICMS Proprio: " + dtg.Rows(CONT).Cells.Item("CADPROD_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                    End If
                    If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") = True Then
                        rowsE113.obs3 = "Base de Calculo:  " + dtg.Rows(CONT).Cells.Item("CADPROD_VL_BC_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                    End If
                    If dtg.Columns.Contains("ESTORNO_CST_ICMS_Observacao") = True Then
                        ' The prefix depends on the form's btnDevolucao_ST option state, not on
                        ' the Relatorio key, so the label follows whichever option is checked when
                        ' the report is printed.
                        If btnDevolucao_ST.Checked = True Then
                            rowsE113.obs4 = "CST Cadastro: " + dtg.Rows(CONT).Cells.Item("ESTORNO_CST_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                        Else
                            rowsE113.obs4 = "CST Extemporâneo: " + dtg.Rows(CONT).Cells.Item("ESTORNO_CST_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                        End If
                    End If
                    If dtg.Columns.Contains("ESTORNO_C170_ALIQ_ICMS_Observacao") = True Then
                        If btnDevolucao_ST.Checked = True Then
                            rowsE113.obs5 = "Alíquota Cadastro: " + dtg.Rows(CONT).Cells.Item("ESTORNO_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                            rowsE113.obs7 = "Alíquota Cadastro: " + dtg.Rows(CONT).Cells.Item("ESTORNO_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                        Else
                            rowsE113.obs5 = "Alíquota Extemporâneo: " + dtg.Rows(CONT).Cells.Item("ESTORNO_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                            rowsE113.obs7 = "Alíquota Extemporâneo: " + dtg.Rows(CONT).Cells.Item("ESTORNO_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                        End If
                        ' Only the default report, title 6, combines the rate and base
                        ' observations into obs7. It reads the base-of-calculation column without
                        ' checking that it exists, so a grid for this report must include it.
                        If Titulo = "6 - Relatório dos Itens de Devolução XML x Cadastro" Then
                            rowsE113.obs7 = dtg.Rows(CONT).Cells.Item("ESTORNO_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".") + dtg.Rows(CONT).Cells.Item("CADPROD_VL_BC_ICMS_Observacao").Value.ToString.Replace(",.", ".")


                        End If
                    End If

                    If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") = True Then
                        ' osb6 joins the CST and rate observations with a space. This assumes the
                        ' rate observation column is present whenever the CST one is.
                        rowsE113.osb6 = dtg.Rows(CONT).Cells.Item("CADPROD_CST_ICMS_Observacao").Value.ToString.Replace(",.", ".") + " " + dtg.Rows(CONT).Cells.Item("CADPROD_C170_ALIQ_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                    End If

                    Vtable.Rows.Add(rowsE113)

                Next

                ds.Tables.Add(Vtable)

            End If

            ' All eight report classes are instantiated up front so the cleanup loop can close
            ' each one, whichever was displayed.
            Dim relatorios As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rel As rpt_Diverge_ItensNF_Devolucao = New rpt_Diverge_ItensNF_Devolucao
            Dim rel2 As rpt_Diverge_ItensNF_Devolucao_COM_OBS = New rpt_Diverge_ItensNF_Devolucao_COM_OBS
            Dim rel3 As rpt_Diverge_ItensNF_Devolucao_Entradas = New rpt_Diverge_ItensNF_Devolucao_Entradas
            Dim rel4 As rpt_Diverge_ItensNF_Devolucao_ST = New rpt_Diverge_ItensNF_Devolucao_ST
            Dim rel5 As rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS = New rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS
            Dim rel6 As rpt_Diverge_Estorno_OperInterestaduais = New rpt_Diverge_Estorno_OperInterestaduais
            Dim rel7 As rpt_Diverge_ItensNF_Devolucao_ProdutosComST_2 = New rpt_Diverge_ItensNF_Devolucao_ProdutosComST_2
            Dim rel8 As rpt_Diverge_ItensNF_Devolucao_ProdutosComST_COM_OBS = New rpt_Diverge_ItensNF_Devolucao_ProdutosComST_COM_OBS

            relatorios = rel
            ' The observation variant rel2 becomes the default report and receives the E113/C197
            ' titles below. If a later branch switches to rel3 or rel6, those titles stay on rel2
            ' and are not shown.
            relatorios = rel2

            ' The form's UF decides the adjustment label. For RJ the column and total read C197,
            ' otherwise E113, given as quoted formula literals.
            If UF = "RJ" Then
                relatorios.DataDefinition.FormulaFields.Item("TituloTotalAjusteIcms").Text = "'C197'"
                relatorios.DataDefinition.FormulaFields.Item("TituloColunaAjusteIcms").Text = "'C197'"
            Else
                relatorios.DataDefinition.FormulaFields.Item("TituloTotalAjusteIcms").Text = "'E113'"
                relatorios.DataDefinition.FormulaFields.Item("TituloColunaAjusteIcms").Text = "'E113'"
            End If

            If Relatorio = "btnEstornoICMSProprio" Then
                relatorios = rel6
            Else

                If Relatorio = "btnDevolucao_ST" Then
                    relatorios = rel4
                    ' For the ST return key the observation variant rel5 is the one kept. It uses
                    ' formula names without the AjusteIcms suffix, so its titles are set
                    ' separately here.
                    relatorios = rel5
                    If UF = "RJ" Then
                        relatorios.DataDefinition.FormulaFields.Item("TituloTotal").Text = "'C197'"
                        relatorios.DataDefinition.FormulaFields.Item("TituloColuna").Text = "'C197'"
                    Else
                        relatorios.DataDefinition.FormulaFields.Item("TituloTotal").Text = "'E113'"
                        relatorios.DataDefinition.FormulaFields.Item("TituloColuna").Text = "'E113'"
                    End If
                Else
                    If Relatorio = "btnDevolucao_ProdutosComST" Then
                        relatorios = rel7
                        ' For the products-with-ST key the observation variant rel8 is kept and
                        ' relabelled in the same way as the default report.
                        relatorios = rel8
                        If UF = "RJ" Then
                            relatorios.DataDefinition.FormulaFields.Item("TituloColunaAjusteIcms").Text = "'C197'"
                            relatorios.DataDefinition.FormulaFields.Item("TituloTotalAjusteIcms").Text = "'C197'"
                        Else
                            relatorios.DataDefinition.FormulaFields.Item("TituloColunaAjusteIcms").Text = "'E113'"
                            relatorios.DataDefinition.FormulaFields.Item("TituloTotalAjusteIcms").Text = "'E113'"
                        End If

                    Else

                        If Relatorio = "btnNFsVendasCarneEntradas" Then
                            relatorios = rel3
                        End If

                    End If
                End If
            End If

            ' The DataSet holds exactly one table, whose Namespace was chosen to match the
            ' selected report. A mismatch leaves the report without data.
            relatorios.SetDataSource(ds)

            ' The name is wrapped in single quotes as a Crystal string literal, so any single
            ' quote inside it is removed to keep the formula valid.
            relatorios.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"

            ' Month and year are padded to two and four digits, so month 3 becomes "03", followed
            ' by a slash and the year.
            relatorios.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            relatorios.DataDefinition.FormulaFields.Item("Title").Text = "'" & Titulo & "'"

            ' Mensagem is passed as-is because it is either empty or already quoted.
            relatorios.DataDefinition.FormulaFields.Item("SubMensagem").Text = Mensagem

            Dim f As rptViewer = New rptViewer

            ' The viewer displays the chosen report modally. Disposal waits until ShowDialog
            ' returns, because the viewer still uses the document while it is open.
            f.rptDocument = relatorios

            f.ShowDialog()

            f.Dispose()
            ' All eight report documents are closed and disposed, including those never shown, to
            ' release the resources each instance holds.
            For Each r As CrystalDecisions.CrystalReports.Engine.ReportDocument In New CrystalDecisions.CrystalReports.Engine.ReportDocument() {rel, rel2, rel3, rel4, rel5, rel6, rel7, rel8}
                r.Close()
                r.Dispose()
            Next

        Catch ex As Exception
            ' Any failure is shown with an information icon and the exception text only, and the
            ' method returns without a report.
            MsgBox(ex.Message, vbInformation, "MENSAGEM")
        End Try

    End Sub

End Class
