Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every grid row into a CRED_OUTORGADO table, picks the report layout by Entrada, fills
    ''' the header formulas and shows the viewer modally. Errors end in a message box and are not
    ''' rethrown.
    ''' </summary>
    Public Sub RelDivergenciaCredOutorgado(ByVal Entrada As Boolean)
        Try
            ' The month is zero-padded to two digits and the year to four, so month 3 becomes
            ' "03".
            Dim Mes = Format(dtpCompetencia.Value.Month, "00")
            Dim Ano = Format(dtpCompetencia.Value.Year, "0000")
            Dim DTC113 As New Relatorio.CRED_OUTORGADODataTable
            DTC113.Namespace = "CredOutorgado"
            Dim rowC113 As Relatorio.CRED_OUTORGADORow
            ' A cell whose Value is Nothing makes .ToString throw, which ends in the Catch and no
            ' report is shown.
            For i As Integer = 0 To dtg.Rows.Count - 1

                rowC113 = DTC113.NewRow
                Select Case Entrada
                    Case True
                        rowC113.DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                        rowC113.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                        rowC113.NroFabricacao = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                        rowC113.CST = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                        rowC113.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                        rowC113.DESCRI_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                        rowC113.VL_BC = dtg.Rows(i).Cells("ValorCadastro").Value.ToString.Trim
                        rowC113.VL_ICMS = dtg.Rows(i).Cells("ValorE113").Value.ToString.Trim
                        rowC113.VL_ICMS_Extorno = dtg.Rows(i).Cells("Diferenca").Value.ToString.Trim
                    Case False
                        rowC113.DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                        rowC113.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                        rowC113.NroFabricacao = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                        rowC113.CST = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                        rowC113.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                        rowC113.DESCRI_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                        rowC113.VL_BC = dtg.Rows(i).Cells("ValorCadastro").Value.ToString.Trim
                        rowC113.VL_ICMS = dtg.Rows(i).Cells("ValorE113").Value.ToString.Trim
                        rowC113.VL_ICMS_Extorno = dtg.Rows(i).Cells("Diferenca").Value.ToString.Trim
                End Select
                DTC113.Rows.Add(rowC113)
            Next

            Dim DT As DataSet
            Dim Formulae As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition
            DT = New DataSet
            DT.Tables.Add(DTC113)

            Dim rptDoc = New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptSAT_DivergeCredOutorgadoSintEntra As New rpt_Diverge_CreditoOutorgado
            Dim rptSAT_DivergeCredOutorgadoSintsAIDAS As New rpt_Diverge_CreditoOutorgado_Entradas
            Select Case Entrada
                Case True
                    rptDoc = rptSAT_DivergeCredOutorgadoSintEntra
                Case False
                    rptDoc = rptSAT_DivergeCredOutorgadoSintsAIDAS
            End Select
            rptDoc.SetDataSource(DT)
            Formulae = rptDoc.DataDefinition.FormulaFields("Competencia")
            ' The single quotes make the Crystal formula a string literal, such as '03/2024'.
            ' Without them Crystal would evaluate 03/2024 as a division.
            Formulae.Text = "'" + Mes + "/" + Ano + "'"

            Select Case Entrada
                Case True
                    rptDoc.DataDefinition.FormulaFields("Title").Text = "'2 - Crédito Outorgado - Divergência Itens E113- Entrada Sintético'"
                Case False
                    rptDoc.DataDefinition.FormulaFields("Title").Text = "'2 - Crédito Outorgado - Divergência Itens E113- Saída Sintético'"
            End Select

            Formulae = rptDoc.DataDefinition.FormulaFields("CaixaEntrada")
            ' The values are placed inside a single-quoted Crystal literal, which is why they need
            ' the surrounding quotes.
            Formulae.Text = "'( " + CaixaEntrada + " ) - " + NomeCaixaEntrada + "'"
            Dim Rpt As New rptViewer
            Rpt.rptDocument = rptDoc
            ' ShowDialog blocks until the viewer is closed, so the Finally block runs after the
            ' user is done with the report.
            Rpt.ShowDialog()
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally
            ' This runs on both success and error, and it closes the connection only if it is
            ' open.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub


    Private Sub mnuNFsDivergICMSSTInter_Click(sender As Object, e As System.EventArgs) Handles mnuNFsDivergICMSSTInter.Click
        btnOpcoes.HideDropDown()
        MsgBox("Relatório em Desenvolvimento.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
    End Sub

    ''' <summary>
    ''' Fills the main table from DT's "table" (daily rows) and the subreport table from "table1"
    ''' (per-serial rows), then shows the viewer. The parameters hide the same-named form fields, so
    ''' those fields are not read here.
    ''' </summary>
    Public Sub MapaResumoNFC(ByVal DT As DataSet, ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String,
                          ByVal RegimeEspecialICMS2 As String)
        Try

            Dim dtMapa As New Relatorio.MapaResumoDataTable
            dtMapa.Namespace = "MapaResumoNFC"
            Dim rowPrinc As Relatorio.MapaResumoRow
            ' DataSet lookup by name falls back to a case-insensitive match, so "table" also finds
            ' a table named "Table".
            For i As Integer = 0 To DT.Tables("table").Rows.Count - 1

                rowPrinc = dtMapa.NewRow
                rowPrinc.NroFabricacao = DT.Tables("table").Rows(i).Item("NSerieSat").ToString.Trim
                rowPrinc.COOCuponsPrimeiro = DT.Tables("table").Rows(i).Item("PrimeiroCFe").ToString
                rowPrinc.COOCuponsUltimo = DT.Tables("table").Rows(i).Item("UltimoCFe").ToString
                rowPrinc.tDia = DT.Tables("table").Rows(i).Item("Movimento").ToString.Trim
                rowPrinc.tCANtDesc = Funcoes.MyVal(DT.Tables("table").Rows(i).Item("tCANtDesc").ToString)
                rowPrinc.tContabil = DT.Tables("table").Rows(i).Item("ValorContabil").ToString.Trim
                rowPrinc.tSUBST = DT.Tables("table").Rows(i).Item("Substrib").ToString.Trim
                rowPrinc.tISENTO = DT.Tables("table").Rows(i).Item("Isento").ToString.Trim
                rowPrinc.tNTrib = DT.Tables("table").Rows(i).Item("NaoTrib").ToString.Trim
                rowPrinc.tISS = DT.Tables("table").Rows(i).Item("ISS").ToString.Trim
                rowPrinc.tDebitado = Funcoes.MyVal(DT.Tables("table").Rows(i).Item("TotalICMS").ToString.Trim)
                rowPrinc.DataMovimento = DT.Tables("table").Rows(i).Item("DataEmissao").ToString
                rowPrinc.tOutro = DT.Tables("table").Rows(i).Item("Base2").ToString
                rowPrinc.t07 = DT.Tables("table").Rows(i).Item("Base1").ToString
                rowPrinc.t12 = DT.Tables("table").Rows(i).Item("Base4").ToString.Trim
                rowPrinc.t18 = DT.Tables("table").Rows(i).Item("Base5").ToString.Trim
                rowPrinc.t25 = DT.Tables("table").Rows(i).Item("Base6").ToString.Trim
                rowPrinc.t11 = DT.Tables("table").Rows(i).Item("Base7").ToString
                rowPrinc.t08 = DT.Tables("table").Rows(i).Item("Base3").ToString
                rowPrinc.tDinheiro = DT.Tables("table").Rows(i).Item("Dinheiro").ToString.Trim
                rowPrinc.tOutroMeio = DT.Tables("table").Rows(i).Item("Outros").ToString.Trim
                ' Every row is stamped with PDV 1 and the same identification and name, no matter
                ' which serial number it belongs to.
                rowPrinc.PDV = 1
                rowPrinc.Identificacao = CaixaEntrada
                rowPrinc.Nome = NomeCaixaEntrada

                dtMapa.Rows.Add(rowPrinc)
            Next
            Dim DView As New DataView(dtMapa)
            DView.Sort = "DataMovimento"

            Dim dtSUBMapa As New Relatorio.MapaResumoSubDataTable
            dtMapa.Namespace = "MapaResumoSubNFC"
            Dim rowSUB As Relatorio.MapaResumoSubRow
            For i As Integer = 0 To DT.Tables("table1").Rows.Count - 1
                rowSUB = dtSUBMapa.NewRow
                rowSUB.NroFabricacao = DT.Tables("table1").Rows(i).Item("NSerieSat").ToString.Trim
                rowSUB.COOCuponsPrimeiro = DT.Tables("table1").Rows(i).Item("PrimeiroCFe").ToString
                rowSUB.COOCuponsUltimo = DT.Tables("table1").Rows(i).Item("UltimoCFe").ToString
                rowSUB.tDia = DT.Tables("table1").Rows(i).Item("Movimento").ToString.Trim
                ' Discounts and cancellations are added into one column, while the main table
                ' takes tCANtDesc as a single precomputed value. For example, Descontos "10" and
                ' Cancelados "5" give 15 if MyVal returns the number.
                rowSUB.tCANtDESC = Funcoes.MyVal(DT.Tables("table1").Rows(i).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("table1").Rows(i).Item("Cancelados").ToString)
                rowSUB.tContabil = DT.Tables("table1").Rows(i).Item("ValorContabil").ToString.Trim
                rowSUB.tSUBST = DT.Tables("table1").Rows(i).Item("Substrib").ToString.Trim
                rowSUB.tISENTO = DT.Tables("table1").Rows(i).Item("Isento").ToString.Trim
                rowSUB.tNTrib = DT.Tables("table1").Rows(i).Item("Naotrib").ToString.Trim
                rowSUB.tISS = DT.Tables("table1").Rows(i).Item("ISS").ToString.Trim
                rowSUB.tDebitado = Funcoes.MyVal(DT.Tables("table1").Rows(i).Item("TotalICMS").ToString)
                rowSUB.tOutro = DT.Tables("table1").Rows(i).Item("Base2").ToString
                rowSUB.t07 = DT.Tables("table1").Rows(i).Item("Base1").ToString
                rowSUB.t12 = DT.Tables("table1").Rows(i).Item("Base4").ToString.Trim
                rowSUB.t18 = DT.Tables("table1").Rows(i).Item("Base5").ToString.Trim
                rowSUB.t25 = DT.Tables("table1").Rows(i).Item("Base6").ToString.Trim
                rowSUB.t11 = DT.Tables("table1").Rows(i).Item("Base7").ToString
                rowSUB.t08 = DT.Tables("table1").Rows(i).Item("Base3").ToString
                rowSUB.tDinheiro = DT.Tables("table1").Rows(i).Item("Dinheiro").ToString.Trim
                rowSUB.tOutroMeio = DT.Tables("table1").Rows(i).Item("Outros").ToString.Trim
                rowSUB.PDV = 1
                dtSUBMapa.Rows.Add(rowSUB)
            Next

            ' Both tables are looked up again by name when the report is bound, so their names
            ' must match the names passed to SetDataSource.
            Dim DT1 As New DataSet
            DT1.Tables.Add(dtSUBMapa)
            DT1.Tables.Add(dtMapa)
            Dim sRpt As New TORROREXFuncoes.rptNFC_MapaResumoSUB

            Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptMRPrinc As New TORROREXFuncoes.rptNFC_MapaResumo
            rptDoc = rptMRPrinc
            rptDoc.SetDataSource(DT1.Tables("MapaResumo"))
            ' The subreport is found by its embedded name, ".rpt" included, and a name that
            ' doesn't match throws before the viewer opens.
            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").SetDataSource(DT1.Tables("MapaResumoSUB"))
            rptDoc.DataDefinition.FormulaFields("Title").Text = "'5 - Relatório Auxiliar de Faturamento NFC'"
            rptDoc.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            rptDoc.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco & "'"
            ' Apostrophes are stripped because the name sits inside a single-quoted Crystal string
            ' literal, and one left in would end the literal early.
            rptDoc.DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            rptDoc.DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            ' Only "S" selects 4.5%, and then it is set on both the main report and the subreport.
            ' Any other value sets 3.20% on the main report only, so the subreport keeps the aliq2
            ' text from its design.
            If RegimeEspecialICMS2 = "S" Then
                rptDoc.DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
                rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("aliq2").Text = "'4.5%'"
            Else
                rptDoc.DataDefinition.FormulaFields("aliq2").Text = "'3.20%'"
            End If

            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Title").Text = "'Relatório Auxiliar de Faturamento NFC por Série '"
            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco & "'"
            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            ' Competencia is set only on the subreport.
            Dim F As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition = rptDoc.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields("Competencia")
            F.Text = "'" + Mes + "/" + Ano + "'"

            Dim Rpt As New rptViewer
            Rpt.rptDocument = rptDoc
            Rpt.ShowDialog()
        Catch ex As Exception
            ' Errors go back to the caller as a plain Exception that carries only the message. The
            ' original exception type is not kept.
            Throw New Exception(ex.Message)
        End Try
    End Sub

End Class
