' Produces two Crystal Reports listings from the rows of the form's grid dtg and writes SPED EFD
' ICMS/IPI adjustment records from the same grid. The report methods copy every grid row into the
' typed InterestaduaisUso3_4_7_A table, fill the header formula fields and open rptViewer modally.
' The adjustment methods instead read either one selected row (C195/C197 records for the rate
' differential and FCP) or the SaldoDevedor cell of the first row (E111 and E116 records). All of
' them share form state: dtg, dtpCompetencia, CaixaEntrada, the COD_AJ_APUR_52/53/54 codes,
' CX_Data_Vencimento, IND_OPER, UF and the three connection strings. Each method reads grid
' columns by name, so the grid must already hold the matching listing; a missing column raises an
' exception.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TorreNo.Relatorio
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists every row currently in dtg, not only the selected ones. Text columns go through
    ''' ToString, so a DBNull cell becomes an empty string. The CDate and CDec conversions, however,
    ''' raise an exception on a blank or non-numeric cell, and that stops the whole report.
    ''' </summary>
    Public Sub RelInterestaduaisDiferencialAliquotaUso3_4_7_A()
        Try

            Dim sTitulo As String = "4 - Relatório dos Itens das Notas Interestaduais com Diferencial de Alíquota Uso 3, 4 e 7 (Entrada)"
            Dim dtg1 As New Relatorio.InterestaduaisUso3_4_7_ADataTable
            dtg1.Namespace = "InterestaduaisUso3_4_7_A"
            Dim ValorTotal As Decimal = 0

            For i = 0 To dtg.Rows.Count - 1
                Dim Linha As Relatorio.InterestaduaisUso3_4_7_ARow = CType(dtg1.NewRow, Relatorio.InterestaduaisUso3_4_7_ARow)
                With Linha
                    ' The date is parsed from its text form and re-emitted as day/month/four-digit
                    ' year, so the report field receives a string rather than a DateTime.
                    .DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
                    .R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
                    .R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString
                    .UsoItem = dtg.Rows(i).Cells("UsoItem").Value.ToString
                    .ClassificacaoUsoItem = dtg.Rows(i).Cells("ClassificacaoUsoItem").Value.ToString
                    .NCM = dtg.Rows(i).Cells("NCM").Value.ToString
                    .C170_COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
                    .C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
                    .C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
                    .C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString
                    .C170_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString)
                    .C170_ALIQ_ICMS = CDec(dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString)
                    .C170_VL_ICMS = CDec(dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString)
                    .CADPROD_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("CADPROD_VL_BC_ICMS").Value.ToString)
                    .CADPROD_ALIQ_ICMS = CDec(dtg.Rows(i).Cells("CADPROD_ALIQ_ICMS").Value.ToString)
                    .CADPROD_VL_ICMS = CDec(dtg.Rows(i).Cells("CADPROD_VL_ICMS").Value.ToString)
                    .Diferencial_Aliquota = CDec(dtg.Rows(i).Cells("Diferencial_Aliquota").Value.ToString)
                    .Diferencial_Valor = CDec(dtg.Rows(i).Cells("Diferencial_Valor").Value.ToString)
                    .CADPROD_ALIQ_FCP = CDec(dtg.Rows(i).Cells("CADPROD_ALIQ_FCP").Value.ToString)
                    .CADPROD_VL_FCP = CDec(dtg.Rows(i).Cells("CADPROD_VL_FCP").Value.ToString)
                    .CADPROD_NCM = dtg.Rows(i).Cells("CADPROD_NCM").Value.ToString
                    .Diferencial_Valor_Mais_FCP = CDec(dtg.Rows(i).Cells("Diferencial_Valor_Mais_FCP").Value.ToString)
                    .C197 = dtg.Rows(i).Cells("C197").Value.ToString

                    ' The observation column is optional in the grid; when it is absent, obs1
                    ' stays unset on the row. Replace collapses ",." into a single period, so "CST
                    ' 60,." becomes "CST 60.".
                    If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") Then
                        .obs1 = "Observação: " & dtg.Rows(i).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString.Replace(",.", ".")
                    End If

                    dtg1.Rows.Add(Linha)
                End With
            Next

            Dim ds As New DataSet
            ds.Tables.Add(dtg1)

            ' The generic ReportClass created here is discarded at once: the variable is repointed
            ' to the typed report instance, which is then bound to the DataSet holding the single
            ' table.
            Dim crReportDocument As ReportClass = New ReportClass
            Dim cryListagemICMSDFE As New rpt_Diverge_ItensNF_InterestaduaisUso3_4_7_A
            crReportDocument = cryListagemICMSDFE
            crReportDocument.SetDataSource(ds)

            crReportDocument.DataDefinition.FormulaFields.Item("Title").Text = Funcoes.aspas(sTitulo)
            ' Crystal formula strings are delimited by single quotes, so apostrophes are stripped
            ' from NomeCaixaEntrada to keep the literal from ending early; "Casa D'Água" prints as
            ' "Casa DÁgua".
            crReportDocument.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' The month is padded to two digits and the year to four, so month 3 prints as '03/'
            ' followed by the year.
            crReportDocument.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month(), "00") & "/" & Format(dtpCompetencia.Value.Year(), "0000") & "'"

            ' With no rows the report still opens; only the SubMensagem formula receives the
            ' no-data notice.
            If dtg1.Rows.Count = 0 Then crReportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não houve informação para impressão.'"

            Dim rp As New rptViewer
            rp.rptDocument = crReportDocument
            ' ShowDialog blocks until the viewer is closed, so the method returns only after the
            ' user dismisses the report.
            rp.ShowDialog()

        Catch ex As Exception
            ' Callers receive a plain Exception carrying only the original message; the original
            ' exception type and stack trace are not passed along.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes C195/C197 adjustments for one selected row: one pair for the rate differential when
    ''' Diferencial_Valor is positive, and one pair for FCP when CADPROD_VL_FCP is positive. Both
    ''' pairs can be written for the same row. x picks the entry of dtg.SelectedRows. The function
    ''' returns False only when a required code or the due day is missing. It returns True
    ''' otherwise, even when nothing was written. GravouAjuste is only ever set to True, so the
    ''' caller must start it at False and can carry it across rows.
    ''' </summary>
    Public Function GeraAjusteDiferencialAliquotaFCPRJ(ByRef GravaC195 As Boolean, ByRef GravouAjuste As Boolean, ByVal x As String) As Boolean
        GeraAjusteDiferencialAliquotaFCPRJ = False
        GravaC195 = False

        ' Codes for all three origins are required even when the row will use only one of them.
        If COD_AJ_APUR_52.Trim = "" Or COD_AJ_APUR_53.Trim = "" Or COD_AJ_APUR_54.Trim = "" Then
            MsgBox("Códigos do Ajustes Referente a Origem Tela 52, 53 ou 54 não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro") : Exit Function
        End If
        If CX_Data_Vencimento.Trim = "" Then
            MsgBox("Dia de Vencimento (ICMS) não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro") : Exit Function
        End If

        Dim OrigemTela As String = ""
        Dim C195 As New TORROREXFuncoes.C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' Val accepts only a period as decimal separator, so the comma is swapped first: "12,50"
        ' becomes "12.50" and yields 12.5, whereas without the swap Val stops at the comma and
        ' returns 12. A zero, negative or blank value skips this block.
        If Val(dtg.SelectedRows(x).Cells("Diferencial_Valor").Value.ToString.Replace(",", ".")) > 0 Then
            ' Use 3 or 7 maps to origin 53; any other use, 4 included, maps to origin 54.
            If dtg.SelectedRows(x).Cells("UsoItem").Value.ToString = "3" Or dtg.SelectedRows(x).Cells("UsoItem").Value.ToString = "7" Then
                OrigemTela = "53"
                ' This assigns the form-level COD_AJ_APUR, so the chosen code stays set on the
                ' form after the call.
                COD_AJ_APUR = COD_AJ_APUR_53
            Else
                OrigemTela = "54"
                COD_AJ_APUR = COD_AJ_APUR_54
            End If

            C195.Mes = dtpCompetencia.Value.Month
            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
            C195.IND_OPER = IND_OPER
            ' The emitter indicator is the opposite of the operation indicator: IND_OPER "1" gives
            ' "0", and any other value gives "1".
            C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
            C195.COD_PART = dtg.SelectedRows(x).Cells("COD_PART").Value.ToString.Trim
            C195.COD_MOD = "55"
            C195.COD_SIT = "00"
            C195.SER = dtg.SelectedRows(x).Cells("SER").Value.ToString.Trim
            C195.NUM_DOC = dtg.SelectedRows(x).Cells("NUM_DOC").Value.ToString.Trim
            C195.OrigemTela = OrigemTela
            C195.COD_ITEM = dtg.SelectedRows(x).Cells("C170_COD_ITEM").Value.ToString.Trim
            C195.NUM_ITEM = dtg.SelectedRows(x).Cells("C170_NUM_ITEM").Value.ToString.Trim
            C195.COD_AJ_APUR = COD_AJ_APUR
            ' Base, rate and value are passed as the grid's trimmed text, without the
            ' comma-to-period swap used in the Val test, so C195 receives them in the grid's own
            ' format.
            C195.VL_BC_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_BC_ICMS").Value.ToString.Trim
            C195.ALIQ_ICMS = dtg.SelectedRows(x).Cells("Diferencial_Aliquota").Value.ToString.Trim
            C195.VL_ICMS = dtg.SelectedRows(x).Cells("Diferencial_Valor").Value.ToString.Trim
            C195.VL_OUTROS = "0.00"
            C195.UF = UF

            ' For each record type, the entry for this origin is excluded before the new one is
            ' included, C195 first and then C197.
            C195.ExcluirRegistroC195(C195.OrigemTela, False)
            C195.IncluirRegistroC195(C195.OrigemTela)

            C195.ExcluirRegistroC197(C195.OrigemTela)
            C195.IncluirRegistroC197(C195.OrigemTela)

            ' Both flags are raised only after the four calls return. An exception in any of those
            ' calls leaves the flags unchanged and propagates, since this function has no Try.
            GravouAjuste = True
            GravaC195 = True
        End If

        ' The same C195 instance is reused, but every property set in the differential block is
        ' assigned again here, so no value from that block leaks into the FCP record.
        If Val(dtg.SelectedRows(x).Cells("CADPROD_VL_FCP").Value.ToString.Replace(",", ".")) > 0 Then
            C195.Mes = dtpCompetencia.Value.Month
            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
            C195.IND_OPER = IND_OPER
            C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
            C195.COD_PART = dtg.SelectedRows(x).Cells("COD_PART").Value.ToString.Trim
            C195.COD_MOD = "55"
            C195.COD_SIT = "00"
            C195.SER = dtg.SelectedRows(x).Cells("SER").Value.ToString.Trim
            C195.NUM_DOC = dtg.SelectedRows(x).Cells("NUM_DOC").Value.ToString.Trim
            ' FCP always goes under origin 52 with COD_AJ_APUR_52. It uses the FCP rate and value,
            ' while the base remains CADPROD_VL_BC_ICMS.
            C195.OrigemTela = "52"
            C195.COD_ITEM = dtg.SelectedRows(x).Cells("C170_COD_ITEM").Value.ToString.Trim
            C195.NUM_ITEM = dtg.SelectedRows(x).Cells("C170_NUM_ITEM").Value.ToString.Trim
            C195.COD_AJ_APUR = COD_AJ_APUR_52
            C195.VL_BC_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_BC_ICMS").Value.ToString.Trim
            C195.ALIQ_ICMS = dtg.SelectedRows(x).Cells("CADPROD_ALIQ_FCP").Value.ToString.Trim
            C195.VL_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_FCP").Value.ToString.Trim
            C195.VL_OUTROS = "0.00"
            C195.UF = UF

            C195.ExcluirRegistroC195(C195.OrigemTela, False)
            C195.IncluirRegistroC195(C195.OrigemTela)

            C195.ExcluirRegistroC197(C195.OrigemTela)
            C195.IncluirRegistroC197(C195.OrigemTela)

            GravouAjuste = True
            GravaC195 = True
        End If

        ' Reached whenever the validations pass, whether zero, one or two adjustments were
        ' written.
        GeraAjusteDiferencialAliquotaFCPRJ = True
    End Function



    ''' <summary>
    ''' Lists every grid row in the FECP report by reusing the InterestaduaisUso3_4_7_A table.
    ''' Several of its columns hold unrelated FECP data here, and rpt_FECP reads them with those
    ''' meanings.
    ''' </summary>
    Public Sub Rel_FECP()
        Try

            Dim sTitulo As String = "25 - Relatório Adicional relativo ao FECP (Fundo Estadual de Combate à Pobreza e às Desigualdades Sociais)"
            Dim dtg1 As New Relatorio.InterestaduaisUso3_4_7_ADataTable
            dtg1.Namespace = "InterestaduaisUso3_4_7_A"
            Dim ValorTotal As Decimal = 0

            For i = 0 To dtg.Rows.Count - 1
                Dim Linha As Relatorio.InterestaduaisUso3_4_7_ARow = CType(dtg1.NewRow, Relatorio.InterestaduaisUso3_4_7_ARow)
                With Linha
                    ' ClassificacaoUsoItem carries the movement type in this report, not a use
                    ' classification.
                    .ClassificacaoUsoItem = dtg.Rows(i).Cells("TipoMovimento").Value.ToString '17-Tipo Movimento
                    .DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy") '8-Data de Entrada/Saída
                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString '11-Número do Docto
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString '10-Código do Cliente/Fornecedor
                    .R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString '7-Razão Social do Destinatário
                    ' R150_PART_UF carries the document model code in this report, not the
                    ' participant's state.
                    .R150_PART_UF = dtg.Rows(i).Cells("COD_MOD").Value.ToString
                    .C170_COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString '9-Produto
                    .C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString '6-Descrição do Produto
                    .C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString '13-CFOP
                    .Ativ39ICMS = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString '1-Atividade39 (CFOP-Item)
                    .C170_CST_ICMS = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString '18-CST do Doc.Fiscal
                    .NCM = dtg.Rows(i).Cells("XML_COD_NCM").Value.ToString '16-Cod NCM
                    .C170_VL_ICMS = CDec(dtg.Rows(i).Cells("vFCP").Value.ToString) '19-Valor do Destaque FCP
                    .obs1 = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString '3-CST Cadastro de Produto

                    .CADPROD_NCM = dtg.Rows(i).Cells("R200_COD_NCM").Value.ToString '4-NCM do Cadastro de Produto
                    .CADPROD_VL_FCP = CDec(dtg.Rows(i).Cells("VL_ICMS_FCP").Value.ToString) '2-Valor Ajuste
                    .C197 = dtg.Rows(i).Cells("E111").Value.ToString '14 E111
                    .CADPROD_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("TotalEntradas").Value.ToString) '24-Total Entradas
                    .CADPROD_ALIQ_ICMS = CDec(dtg.Rows(i).Cells("TotalSaidas").Value.ToString) '25-Total Saídas
                    .CADPROD_ALIQ_FCP = CDec(dtg.Rows(i).Cells("SaldoDevedor").Value.ToString) '26-Saldo Devedor
                    .CADPROD_VL_ICMS = CDec(dtg.Rows(i).Cells("SaldoCredor").Value.ToString) '27-Saldo Credor

                    dtg1.Rows.Add(Linha)
                End With
            Next

            Dim ds As New DataSet
            ds.Tables.Add(dtg1)

            Dim crReportDocument As ReportClass = New ReportClass
            Dim cryListagemICMSDFE As New rpt_FECP
            crReportDocument = cryListagemICMSDFE
            crReportDocument.SetDataSource(ds)
            ' The day text from txtDe/txtAte is joined with the unpadded month and year, so day
            ' "1" with month 3 gives "1/3/" plus the year, unlike the padded Competencia field.
            Dim SubTitulo1 As String = txtDe.Text & "/" & dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Year
            Dim SubTitulo2 As String = txtAte.Text & "/" & dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Year

            crReportDocument.DataDefinition.FormulaFields.Item("Title").Text = "'" & sTitulo & "'"
            crReportDocument.DataDefinition.FormulaFields.Item("SubTitle").Text = "'Período de Emissão: " & SubTitulo1 & " até " & SubTitulo2 & "'"

            crReportDocument.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            crReportDocument.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month(), "00") & "/" & Format(dtpCompetencia.Value.Year(), "0000") & "'"


            If dtg1.Rows.Count = 0 Then crReportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não houve informação para impressão.'"

            Dim rp As New rptViewer
            rp.rptDocument = crReportDocument
            rp.ShowDialog()

        Catch ex As Exception
            ' Rethrown the same way as in the differential report, with only the message kept.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes three records from the debit balance in the first grid row. The first is an E111
    ''' under origin 55 with code RJ040010, the second an E111 under origin 56 with code RJ050008,
    ''' both for the same amount. The third is an E116 obligation for that amount. dtg needs at
    ''' least one row with a SaldoDevedor column, or Rows(0) raises an exception before any check.
    ''' There is no Try here, so a failure mid-way reaches the caller with GravouAjuste reflecting
    ''' only the steps already completed.
    ''' </summary>
    Public Sub GeraAjusteFECP(ByRef GravouAjuste As Boolean)
        ' Uses the same comma-to-period swap as the C195 routine; a zero, negative or blank
        ' balance stops with a message before anything is written.
        If Val(dtg.Rows(0).Cells("SaldoDevedor").Value.ToString.Replace(",", ".")) <= 0 Then
            MsgBox("Não há Saldo Devedor para Gerar Ajuste no relatório!", MsgBoxStyle.Exclamation, "Erro") : Exit Sub
        End If
        If CX_Data_Vencimento.Trim = "" Then
            MsgBox("Dia de Vencimento (ICMS) não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro") : Exit Sub
        End If

        ' One E111 instance serves all three records. The E116 step reassigns only its own fields,
        ' so COD_AJ_APUR and DESCR_COMPL_AJ from the second E111 are still set when the E116 is
        ' included.
        Dim E111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        '==================================
        'GERA AJUSTE DO SPED EFD - ICMS IPI
        '==================================
        E111.OrigemTela = "55"
        E111.REG = "111"
        E111.MES = dtpCompetencia.Value.Month
        E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        E111.COD_AJ_APUR = "RJ040010" '"COD_AJ_APUR", '57 E111
        E111.DESCR_COMPL_AJ = "Adicional Relativo ao FECP" '"DESCR_COMPL_AJ_APUR", '57 E111
        ' The stored amount is the cell's trimmed text, not the Val result checked above.
        E111.VL_AJ_APUR = dtg.Rows(0).Cells("SaldoDevedor").Value.ToString.Trim '"VL_AJ_APUR" '57 E111

        ' Only origin 55 is excluded before inserting; origin 56 is included later without a prior
        ' exclusion.
        E111.ExcluirRegistroE111(E111.OrigemTela)
        E111.IncluirRegistroE111(E111.OrigemTela, UF)
        GravouAjuste = True

        '==================================
        'GERA AJUSTE DO SPED EFD - ICMS IPI
        '==================================
        E111.OrigemTela = "56"
        E111.REG = "111"
        E111.MES = dtpCompetencia.Value.Month
        E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        E111.COD_AJ_APUR = "RJ050008" '"COD_AJ_APUR", '57 E111
        E111.DESCR_COMPL_AJ = "FECP referente ás operações e prestações Internas" '"DESCR_COMPL_AJ_APUR", '57 E111
        E111.VL_AJ_APUR = dtg.Rows(0).Cells("SaldoDevedor").Value.ToString.Trim '"VL_AJ_APUR" '57 E111

        E111.IncluirRegistroE111(E111.OrigemTela, UF)
        GravouAjuste = True

        '==================================
        'GERA AJUSTE GUIA DO SPED EFD - ICMS IPI
        '==================================
        E111.REG = "116"
        ' Unlike the E111 steps, the month is formatted with two digits for the E116.
        E111.MES = Format(dtpCompetencia.Value.Month, "00")
        E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        E111.COD_OR = "006" '"COD_OR", '58 E116
        E111.VL_OR = dtg.Rows(0).Cells("SaldoDevedor").Value.ToString.Trim '"VL_OR", '58 E116
        ' The due date is in the month after the competence, as in the guide routine; the day comes
        ' from CX_Data_Vencimento in both.
        E111.DT_VCTO = Feriado.RetornaVencimentoUtil(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")) '"DT_VCTO", '58 E116
        E111.COD_REC = "7501" '"COD_REC", '58 E116
        E111.NUM_PROC = "" '"NUM_PROC", '61 E116
        E111.IND_PROC = "" '"IND_PROC", '61 E116
        E111.PROCESSO = "" '"PROC", X E116
        E111.TXT_COMPL = "" ' REFER -> "TXT_COMPL", '59 E116

        ' The E116 is recorded under origin 55, whose E111 was excluded and rewritten at the
        ' start, rather than under origin 56 left over from the previous step.
        E111.OrigemTela = "55"
        E111.IncluirRegistroE116()
        GravouAjuste = True
    End Sub

End Class
