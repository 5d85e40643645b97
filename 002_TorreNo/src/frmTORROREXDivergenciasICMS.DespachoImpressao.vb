' Turns the rows of the form's grid dtg into typed report rows, binds them to Crystal Reports
' documents and shows each one in a modal rptViewer, with btnImprimir_Click choosing the report
' from the document type text and the checked option. Each report method reads the cells of every
' grid row by column header, trims the text and adds it to a new Relatorio data table. It then
' puts that table in a fresh DataSet, sets the inbox label and the month/year from dtpCompetencia
' as formula fields, and opens the viewer. The grid must already hold the columns the chosen
' report reads, because a missing column or an empty cell raises an exception. That exception is
' caught in the same method and shown as a message box instead of a report.
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Data
Imports System.Xml
Imports TORROREXFuncoes
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "Relatórios"
    Public Sub RelDivergenciaTipoItem()
        ' The month is padded to two digits and the year to four, so month 7 becomes "07", and the
        ' two are later joined with "/" for the Periodo formula.
        Dim competencia As String = Format(dtpCompetencia.Value.Month, "00")
        Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Dim IncluiColunamComentario As Boolean = False

        Try
            Dim DtsDivergencias As System.Data.DataSet
            Dim R As Relatorio.DivergenciasTipoItemRow
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptTipoItem As rpt_Diverge_TipoItem
            Dim DttDiverge As New Relatorio.DivergenciasTipoItemDataTable

            DttDiverge.Namespace = "DivergenciasTipoItem"

            For i As Integer = 0 To dtg.Rows.Count - 1

                ' NewRow gives a row with the table's schema, but the row is not part of the table
                ' until Rows.Add below; it is assigned to the typed row variable without an
                ' explicit cast.
                R = DttDiverge.NewRow

                With R

                    ' Cells is indexed by header text, so a renamed or absent column throws. A
                    ' cell whose Value is Nothing fails on ToString. Either failure ends in the
                    ' Catch without showing a report.
                    .CNPJCPFEmitente = dtg.Rows(i).Cells("CNPJ/CPF do Emitente").Value.ToString.Trim
                    .Numero = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .Serie = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    .DataEmissao = dtg.Rows(i).Cells("Data da Emissao").Value.ToString.Trim

                    .Produto = dtg.Rows(i).Cells("Produto").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    .NCM = dtg.Rows(i).Cells("NCM").Value.ToString.Trim

                    .TipoItemCadastro = dtg.Rows(i).Cells("Tipo do Item Cad").Value.ToString.Trim
                    .TipoItemNota = dtg.Rows(i).Cells("Uso do Item Escrit").Value.ToString.Trim
                    ' Observacao is the only optional column here; when the grid lacks it,
                    ' Atividade keeps the row's default value.
                    If dtg.Columns.Contains("Observacao") Then
                        IncluiColunamComentario = True
                        .Atividade = dtg.Rows(i).Cells("Observacao").Value.ToString.Trim
                    End If
                End With

                DttDiverge.Rows.Add(R)

            Next

            ' The DataSet is built only after the loop, so it receives the fully filled table; a
            ' new table and data set are made on each call.
            DtsDivergencias = New System.Data.DataSet
            DtsDivergencias.Tables.Add(DttDiverge)
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportClass
            rptTipoItem = New rpt_Diverge_TipoItem

            ' From here rpt refers to the rpt_Diverge_TipoItem instance, so the data source and
            ' formula fields below act on that typed report.
            rpt = rptTipoItem

            ' The data source is bound before the formula texts are set and before the viewer
            ' opens, so the report renders with both in place.
            rpt.SetDataSource(DtsDivergencias)
            ' Formula text must be a Crystal expression, so the value is wrapped in single quotes
            ' as a string literal. A single quote inside NomeCaixaEntrada is doubled so it stays
            ' inside that literal.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "''") & " (" & CaixaEntrada & ") '"
            ' The month and year are digit strings, so the Periodo literal needs no quote
            ' doubling.
            rpt.DataDefinition.FormulaFields("Periodo").Text = "'" & competencia & "/" & ano & "'"

            Dim rptView As New rptViewer
            rptView.rptDocument = rpt
            ' ShowDialog blocks until the user closes the viewer, so the method returns only after
            ' the report has been viewed.
            rptView.ShowDialog()

        Catch ex As Exception
            ' Any failure while filling rows, binding or showing ends here; the message is shown
            ' and nothing is rethrown to the click handler.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same fill, bind and show sequence as RelDivergenciaTipoItem, with a fixed column
    ''' set and no optional column; both factor values are copied as trimmed text rather than
    ''' converted to numbers.
    ''' </summary>
    Public Sub RelDivergFatorConvxFatorXML()
        Dim mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try
            Dim DtsDivergencias As System.Data.DataSet
            Dim R As Relatorio.DivergFatorConvxFatorXMLRow
            Dim rpt As rpt_Diverg_FatorConvxFatorXML
            Dim DttDiverge As New Relatorio.DivergFatorConvxFatorXMLDataTable

            DttDiverge.Namespace = "DivergFatorConvxFatorXML"

            For i As Integer = 0 To dtg.Rows.Count - 1

                R = DttDiverge.NewRow

                With R

                    .Numero = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .DatadaEmissao = dtg.Rows(i).Cells("Data da Emissao").Value.ToString.Trim
                    .Produto = dtg.Rows(i).Cells("Produto").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .FarorEscrituracao = dtg.Rows(i).Cells("Fator Escrituracao").Value.ToString.Trim
                    .FatorXML = dtg.Rows(i).Cells("Fator XML").Value.ToString.Trim
                    .CodFornecedor = dtg.Rows(i).Cells("CodFornecedor").Value.ToString.Trim
                    .Fornecedor = dtg.Rows(i).Cells("Fornecedor").Value.ToString.Trim

                End With

                DttDiverge.Rows.Add(R)

            Next

            DtsDivergencias = New System.Data.DataSet
            DtsDivergencias.Tables.Add(DttDiverge)
            ' The typed report is created directly, so its own SetDataSource and formula fields
            ' are used.
            rpt = New rpt_Diverg_FatorConvxFatorXML

            rpt.SetDataSource(DtsDivergencias)
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "''") & " (" & CaixaEntrada & ") '"
            ' This report's period formula is also named Periodo, so it uses the same quoted
            ' month/year literal.
            rpt.DataDefinition.FormulaFields("Periodo").Text = "'" & mes & "/" & ano & "'"

            Dim rptView As New rptViewer
            rptView.rptDocument = rpt
            rptView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
    ''' <summary>
    ''' In each If/ElseIf chain the first checked option wins, so the order of the branches decides
    ''' the report when several are checked. btnQuebraSeqSPED overrides everything, and an ECF type
    ''' only looks at its two options. The GFE, SAT and NFC blocks come after the Entrada/Saída
    ''' chain as separate Ifs, so one click can open more than one report. Contains is
    ''' case-sensitive and "Saída" must match with its accent.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        If btnQuebraSeqSPED.Checked Then

            RelQuebraSeqSPED()

        ElseIf cmbTipoDocumento.Text.Contains("ECF") Then
            If btnDivergenciaECF.Checked Then
                RelDivergenciasECFEscrituracao()
            ElseIf btnMapaResumo.Checked Then
                RelMapaResumoRJ()
            End If
        Else
            If cmbTipoDocumento.Text.Contains("Entrada") Then

                ' The combined test groups the four ICMS-ST options; the chain inside passes the
                ' first checked button itself to RelDivergenciasICMSST in the order listed.
                If btnICMSSTEstadual.Checked Or btnICMSSTInterEstadual.Checked Or btnICMSSTEstadual_InterEstadual.Checked Or btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then

                    If btnICMSSTEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTEstadual)
                    ElseIf btnICMSSTInterEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTInterEstadual)
                    ElseIf btnICMSSTEstadual_InterEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTEstadual_InterEstadual)
                    ElseIf btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                        RelDivergenciasICMSST(btnNfeDevolucaoICMSST_EmissaoPropria)

                    End If

                ElseIf btnNfeDevolucaoICMSST_RegE210_E220.Checked Then
                    RelDevolucaoICMSST_RegE210_E220()
                ElseIf btnNFsRemessaDemonstracaoEntrada.Checked Then
                    RelNFsRemessaRetorno()

                ElseIf btnComplementarCIAP.Checked Then
                    RelComplementarCIAPEntrada()

                ElseIf btnCreditoSimplesNacional.Checked Then
                    RelCreditoSimplesNacional()

                ElseIf btnSomenteDivergenciaEstorno.Checked Or btnNecessitamNotaComplementar.Checked Or btnSomenteDivergenciaEstornoXML.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnSomenteDivergenciaEstornoXML.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnNFsLimiteCredito.Checked Then
                    RelDivergenciasNFsLimiteCredito()
                ElseIf btnTipoItem278.Checked Then
                    RelTipoItem278()
                ElseIf btnInterestaduaisUso3_4.Checked Then
                    RelInterestaduaisDiferencialAliquotaUso34()
                ElseIf btnInterestaduaisUso3_4_7_A.Checked Then
                    RelInterestaduaisDiferencialAliquotaUso3_4_7_A()
                ElseIf mnuDifal_872015.Checked Then
                    RelatorioDifal_872015()
                ElseIf btnAnaliseICMSProprio.Checked Then
                    RelAnaliseICMSProprio()
                ElseIf btnGIAInconsistenciasCFOP.Checked Then
                    RelInconistenciasGIA()
                ElseIf btnNFsRecebidasdoGrupoDormenia.Checked Then
                    RelNFsRecebidasGrupoDormenia()
                ElseIf btnRelFCPRJ.Checked Then
                    Rel_FCP_RJ("E")
                ElseIf mnuTipoItem.Checked Then
                    RelDivergenciaTipoItem()
                ElseIf btnNFsVendasCarne.Checked Then
                    ' On the Entrada side the name passed is the button's Name with "Entradas"
                    ' appended. A Name of X gives "XEntradas", while the Saída path passes the
                    ' bare Name.
                    Dim nomeFormulario = btnDevolucao.Name
                    nomeFormulario = btnNFsVendasCarne.Name + "Entradas"
                    RelDevolucao(nomeFormulario)
                ElseIf btnRelGnre.Checked Then
                    RelNotasSemGNRE()
                ElseIf btnNfEventosRecusa.Checked Then
                    ' The range bounds join the day text typed in txtDe and txtAte with the
                    ' competence month and year. A day of "5" with month "07" gives "5/07/" plus
                    ' the year, and the day is not padded.
                    Dim competencia As String = Format(dtpCompetencia.Value.Month, "00")
                    Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")

                    Funcoes.RelNFEEventoRecusa(CaixaEntrada, NomeCaixaEntrada, txtDe.Text & "/" & competencia & "/" & ano, txtAte.Text & "/" & competencia & "/" & ano, dtg)
                Else
                    ' These options are tested only when none of the Entrada branches above
                    ' matched; the first checked one in this order runs.
                    If btnDivergFatorConvxFatorXML.Checked Then
                        RelDivergFatorConvxFatorXML()
                    ElseIf btnNFEEntradasInsumoCreditosICMS.Checked Then
                        RelNFEEntradasInsumoCreditosICMS()
                    ElseIf btn_AdicionalFECP.Checked = True Then
                        Rel_FECP()
                    ElseIf btn_AdicionalFECPTotais.Checked = True Then
                        Rel_FECP()
                    ElseIf btnNFeEntradaPermissaoCredito.Checked = True Then
                        RelNFeEntradaPermissaoCredito()
                    ElseIf btnRelAjustesCombustivel.Checked Then
                        RelAjusteCombustivel()
                    ElseIf btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Checked Then
                        RelAnaliseXMLemitidoComICMSSTVazio()
                    End If
                End If
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                If btnComplementarCIAP.Checked Then
                    RelComplementarCIAP()
                ElseIf btnTipoItem278.Checked Then
                    RelTipoItem278()
                ElseIf btnDevolucaoSimplesNacional.Checked Then
                    RelDevolucaoSimplesNacional()
                ElseIf btnDevolucao.Checked Or btnDevolucao_ST.Checked Or btnEstornoICMSProprio.Checked Or btnDevolucao_ProdutosComST.Checked Or btnNFsVendasCarne.Checked Then
                    ' The name defaults to btnDevolucao's. It is replaced by the first checked
                    ' option among the four that follow, and RelDevolucao receives that single
                    ' name.
                    Dim nomeFormulario = btnDevolucao.Name
                    If btnDevolucao_ST.Checked Then
                        nomeFormulario = btnDevolucao_ST.Name
                    ElseIf btnEstornoICMSProprio.Checked Then
                        nomeFormulario = btnEstornoICMSProprio.Name
                    ElseIf btnDevolucao_ProdutosComST.Checked Then
                        nomeFormulario = btnDevolucao_ProdutosComST.Name
                    ElseIf btnNFsVendasCarne.Checked Then
                        nomeFormulario = btnNFsVendasCarne.Name
                    End If

                    RelDevolucao(nomeFormulario)
                ElseIf btnSomenteDivergenciaEstorno.Checked Or btnNecessitamNotaComplementar.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnEmissaoPropria.Checked Then
                    RelNotasEmissaoPropria()
                ElseIf btnICMSSTEstadual.Checked Then
                    ' Inside this branch btnICMSSTEstadual.Checked is already true, so the IIf
                    ' yields btnICMSSTEstadual. IIf evaluates both arguments and returns Object,
                    ' which is passed on as is.
                    RelDivergenciasICMSSTSaida(IIf(btnICMSSTEstadual.Checked, btnICMSSTEstadual, btnICMSSTInterEstadual))
                ElseIf btnGIAInconsistenciasCFOP.Checked Then
                    RelInconistenciasGIA()
                ElseIf btnFEEF.Checked Then
                    RelFEEF()
                ElseIf mnuVeiculosUsados.Checked Then
                    RelVeiculosUsados()
                ElseIf btnRelFCPRJ.Checked Then
                    Rel_FCP_RJ("S")
                ElseIf mnuNotasVendaPJ.Checked Then
                    RelNotasVendaPJ()
                ElseIf btnConsultaNFEEventosSaidas.Checked Then
                    Dim competencia As String = Format(dtpCompetencia.Value.Month, "00")
                    Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")
                    ' A new NFEEVE is built on each click from the two connection strings, "S" and
                    ' the inbox code. It then receives the same day/month/year bounds as the
                    ' Entrada event report.
                    Dim oNFEEve As New NFEEVE(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, "S", CaixaEntrada)

                    oNFEEve.RelNFEEventosSaidas(CaixaEntrada, NomeCaixaEntrada, txtDe.Text & "/" & competencia & "/" & ano, txtAte.Text & "/" & competencia & "/" & ano, dtg)
                ElseIf btnNFsRecebidasdoGrupoDormenia.Checked Or btnNotasEmitidasSaidas.Checked Then
                    RelNFsRecebidasGrupoDormenia()
                ElseIf btnNFSaidasMateriaPrima.Checked Then
                    RelNFSaidasMateriaPrima()
                ElseIf btnRelFOTRJ.Checked Then
                    RelFOTRJ()
                ElseIf btnDivergNFESaidaST_ProdutosProtocoSeguimento.Checked Or MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Checked Then
                    RelbtnDivergNFESaidaST_ProdutosProtocoSeguimento()
                ElseIf btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Checked Then
                    RelAnaliseXMLemitidoComICMSSTVazio()
                ElseIf btnRelAjustesDiferimento.Checked Then
                    RelNFeDiferimentoSaida()
                End If
            End If

            ' This GFE check runs after the Entrada/Saída chain whatever the document type, as
            ' long as it is not ECF or SPED sequence; a GFE report can follow one already shown
            ' above.
            If btnGFE_ICMSSTvsXML.Checked Or btnGFE_ICMSSTNaoCalculados.Checked Then
                RelDivergenciasSubsExterna()
            ElseIf btnGFE_ValEntSimpl.Checked Or btnGFE_ValEntCompl.Checked Or btnGFE_NFeSaiSimpl.Checked Or btnGFE_NFeSaiCompl.Checked Then
                RelGFE_Validadas()
            End If
            ' The SAT and NFC blocks are independent, so a document type whose text contains both
            ' would be checked against both lists.
            If cmbTipoDocumento.Text.Contains("SAT") Then
                If btnSAT_EmissaoPropria.Checked Then
                    RelSAT_EmissaoPropria()
                ElseIf btnSAT_EscrituracaoVsCadastro.Checked Then
                    RelSAT_EscrituracaoVSCadastro()
                End If
            End If

            If cmbTipoDocumento.Text.Contains("NFC") Then
                If btnNFC_EscrituracaoVsCadastro.Checked Then
                    RelNFC_EscrituracaoVSCadastro()
                ElseIf optNFCQuebraSeq.Checked Then
                    RelNFC_QuebraSeq()
                ElseIf btnNFC_EmissaoPropria.Checked Then
                    RelNFC_EmissaoPropria()
                ElseIf btnRelFCPRJ.Checked Then
                    ' With an NFC type, btnRelFCPRJ calls Rel_FCP_RJ with "S", the same argument
                    ' as the Saída path.
                    Rel_FCP_RJ("S")
                ElseIf mnuNFCInutilizadas.Checked Then
                    RelNotasInutilizadasNFC()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other two reports, this one converts values. The date cell is parsed and
    ''' reformatted, and five money cells go through CDec. An empty or unparsable cell raises a
    ''' conversion exception that ends in the Catch with no report shown.
    ''' </summary>
    Public Sub RelNotasVendaPJ()
        Dim competencia As String = Format(dtpCompetencia.Value.Month, "00")
        Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try
            Dim DtsDivergencias As System.Data.DataSet
            Dim R As Relatorio.NotasVendaRJRow
            Dim rpt As rpt_NotasVendaRJ
            Dim DttDiverge As New Relatorio.NotasVendaRJDataTable

            DttDiverge.Namespace = "NotasVendaRJ"

            For i As Integer = 0 To dtg.Rows.Count - 1

                R = DttDiverge.NewRow

                With R
                    .Numero = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .Serie = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    ' CDate parses with the current culture, and Format then writes day/month/year
                    ' with four-digit year, dropping any time part.
                    .DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")

                    .CNPJ = dtg.Rows(i).Cells("CNPJ").Value.ToString.Trim
                    .RazaoSocial = dtg.Rows(i).Cells("RazaoSocial").Value.ToString.Trim
                    .Produto = dtg.Rows(i).Cells("Produto").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    ' CDec also follows the current culture's decimal separator, so text produced
                    ' under another culture may fail to convert or be read with a different value.
                    .ValorItem = CDec(dtg.Rows(i).Cells("ValorItem").Value.ToString.Trim)
                    .ValorContabil = CDec(dtg.Rows(i).Cells("ValorContabil").Value.ToString.Trim)
                    .ValorFrete = CDec(dtg.Rows(i).Cells("ValorFrete").Value.ToString.Trim)
                    ' The grid headers ValorItemFrete and ValorContabilFrete fill the underscored
                    ' fields ValorItem_Frete and ValorContabil_Frete.
                    .ValorItem_Frete = CDec(dtg.Rows(i).Cells("ValorItemFrete").Value.ToString.Trim)
                    .ValorContabil_Frete = CDec(dtg.Rows(i).Cells("ValorContabilFrete").Value.ToString.Trim)

                End With

                DttDiverge.Rows.Add(R)

            Next

            DtsDivergencias = New System.Data.DataSet
            DtsDivergencias.Tables.Add(DttDiverge)
            rpt = New rpt_NotasVendaRJ

            rpt.SetDataSource(DtsDivergencias)
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "''") & " (" & CaixaEntrada & ") '"
            ' This report's period formula is named Competencia, not Periodo, and gets the same
            ' month/year literal.
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & competencia & "/" & ano & "'"
            ' The title is a fixed literal already wrapped in single quotes, so it needs no
            ' escaping.
            rpt.DataDefinition.FormulaFields("Title").Text = "' 13 - Notas de Venda emitidas para PJ '"

            Dim rptView As New rptViewer
            rptView.rptDocument = rpt
            ' The viewer is modal here as well; closing it returns control to the click handler.
            rptView.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
#End Region


End Class
