' Builds Crystal Reports from tabular data and shows each one in a modal viewer.
' RelDivergenciaCredOutorgado copies every row of the form's grid dtg into a typed CRED_OUTORGADO
' table, picks the entry or exit layout from its flag, sets the competence, title and CaixaEntrada
' formulas, and finally closes the shared DB connection if it is open. MapaResumoNFC reads a
' DataSet that must hold tables named "table" and "table1" and maps them into MapaResumo and
' MapaResumoSub typed tables. It binds these to a main report and its per-series subreport, then
' sets the header formulas and the aliq2 rate text. Errors in the first method end in a message
' box, while the second passes them to its caller.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Net.Dns
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entrada selects only the report layout and the title, because both branches read the same
    ''' grid columns in the same way. Any missing column name, or a numeric cell whose text CDec
    ''' cannot parse (an empty "Diferenca", for example), jumps to the Catch block and no report is
    ''' shown.
    ''' </summary>
    Public Sub RelDivergenciaCredOutorgado(ByVal Entrada As Boolean)
        Try
            Dim Mes As String
            Dim Ano As String

            ' Competence is padded to a two-digit month and a four-digit year, so month 3 becomes
            ' "03" and the Competencia formula later reads '03/<year>'.
            Mes = Format(Me.dtpCompetencia.Value.Month, "00")
            Ano = Format(Me.dtpCompetencia.Value.Year, "0000")


            Dim TabelaRel As New Relatorio.CRED_OUTORGADODataTable
            TabelaRel.Namespace = "CredOutorgado"
            Dim linhaRel As Relatorio.CRED_OUTORGADORow
            ' Each grid row, in display order, becomes one report row. NUM_DOC is stored in
            ' NroFabricacao and ChaveAcessoNFE in CST, so the report field names differ from what
            ' they hold.
            For i = 0 To (dtg.Rows.Count() - 1)
                linhaRel = TabelaRel.NewRow

                If Entrada = True Then
                    linhaRel.DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    linhaRel.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                    linhaRel.NroFabricacao = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    linhaRel.CST = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    linhaRel.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                    linhaRel.DESCRI_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    ' The three amounts are parsed from cell text with CDec, which follows the
                    ' current culture's decimal separator.
                    linhaRel.VL_BC = CDec(dtg.Rows(i).Cells("ValorCadastro").Value.ToString.Trim)
                    linhaRel.VL_ICMS = CDec(dtg.Rows(i).Cells("ValorE113").Value.ToString.Trim)
                    linhaRel.VL_ICMS_Extorno = CDec(dtg.Rows(i).Cells("Diferenca").Value.ToString.Trim)

                Else

                    linhaRel.DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    linhaRel.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                    linhaRel.NroFabricacao = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    linhaRel.CST = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    linhaRel.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                    linhaRel.DESCRI_COMPL = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    linhaRel.VL_BC = CDec(dtg.Rows(i).Cells("ValorCadastro").Value.ToString.Trim)
                    linhaRel.VL_ICMS = CDec(dtg.Rows(i).Cells("ValorE113").Value.ToString.Trim)
                    linhaRel.VL_ICMS_Extorno = CDec(dtg.Rows(i).Cells("Diferenca").Value.ToString.Trim)

                End If

                TabelaRel.Rows.Add(linhaRel)
            Next

            ' The typed table is wrapped in a DataSet because SetDataSource binds the report by
            ' table.
            Dim ds As New DataSet
            ds.Tables.Add(TabelaRel)
            ' RelFinal starts as an empty ReportClass and is replaced. Both layouts are created on
            ' every call, whichever one is chosen.
            Dim RelFinal As New ReportClass
            Dim Rel As New rpt_Diverge_CreditoOutorgado
            Dim Rel2 As New rpt_Diverge_CreditoOutorgado_Entradas

            If Entrada = True Then
                RelFinal = Rel2
            Else
                RelFinal = Rel
            End If

            RelFinal.SetDataSource(ds)

            ' Formula text is wrapped in single quotes so Crystal reads it as a string literal.
            ' Apostrophes are removed from the name so they cannot end the literal early.
            RelFinal.DataDefinition.FormulaFields("Competencia").Text = "'" + Mes + "/" + Ano + "'"
            If Entrada Then
                RelFinal.DataDefinition.FormulaFields("Title").Text = "'2 - Crédito Outorgado - Divergência Itens E113- Entrada Sintético'"
            Else
                RelFinal.DataDefinition.FormulaFields("Title").Text = "'2 - Crédito Outorgado - Divergência Itens E113- Saída Sintético'"
            End If

            RelFinal.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " + CaixaEntrada + " ) - " + NomeCaixaEntrada.Replace("'", "") + "'"

            ' ShowDialog blocks until the viewer closes, so the Finally block runs only after the
            ' user dismisses the report.
            Dim rptViewer As New rptViewer
            rptViewer.rptDocument = RelFinal
            rptViewer.ShowDialog()

        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " + ex.Message)

        Finally

            ' The form-level connection is closed if it is open, whether the report succeeded or
            ' failed.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' The menu entry only closes the options drop-down and shows an information message. No report
    ''' is produced.
    ''' </summary>
    Private Sub mnuNFsDivergICMSSTInter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNFsDivergICMSSTInter.Click

        btnOpcoes.HideDropDown()
        MsgBox("Relatório em Desenvolvimento.", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Mes and Ano are used only for the subreport's competence. RegimeEspecialICMS2 selects the
    ''' rate text, and the remaining strings feed header formulas.
    ''' </summary>
    Sub MapaResumoNFC(ByVal DT As DataSet, ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String, ByVal RegimeEspecialICMS2 As String)
        Try

            Dim TabelaRel As New Relatorio.MapaResumoDataTable
            TabelaRel.Namespace = "MapaResumoNFC"

            Dim Linha As Relatorio.MapaResumoRow


            ' Each row of "table" becomes one MapaResumo row. The Base columns map to the rate
            ' fields out of order (Base1 goes to t07, Base3 to t08, Base7 to t11, Base2 to
            ' tOutro), and PDV is fixed at 1.
            For i = 0 To DT.Tables("table").Rows.Count - 1
                Linha = TabelaRel.NewRow
                Linha.NroFabricacao = DT.Tables("table").Rows(i)("NSerieSat").ToString.Trim
                Linha.COOCuponsPrimeiro = DT.Tables("table").Rows(i)("PrimeiroCFe").ToString
                Linha.COOCuponsUltimo = DT.Tables("table").Rows(i)("UltimoCFe").ToString
                Linha.tDia = DT.Tables("table").Rows(i)("Movimento").ToString.Trim
                ' Cancellations and total ICMS go through Funcoes.MyVal before CDec, while the
                ' other amounts are assigned as text to the typed columns.
                Linha.tCANtDesc = CDec(Funcoes.MyVal(DT.Tables("table").Rows(i)("tCANtDesc").ToString))
                Linha.tContabil = DT.Tables("table").Rows(i)("ValorContabil").ToString.Trim
                Linha.tSUBST = DT.Tables("table").Rows(i)("Substrib").ToString.Trim
                Linha.tISENTO = DT.Tables("table").Rows(i)("Isento").ToString.Trim
                Linha.tNTrib = DT.Tables("table").Rows(i)("NaoTrib").ToString.Trim
                Linha.tISS = DT.Tables("table").Rows(i)("ISS").ToString.Trim
                Linha.tDebitado = CDec(Funcoes.MyVal(DT.Tables("table").Rows(i)("TotalICMS").ToString.Trim))
                ' DataEmissao text is converted with CDate, so text that cannot be parsed throws
                ' and aborts the whole report.
                Linha.DataMovimento = CDate(DT.Tables("table").Rows(i)("DataEmissao").ToString)
                Linha.tOutro = DT.Tables("table").Rows(i)("Base2").ToString
                Linha.t07 = DT.Tables("table").Rows(i)("Base1").ToString
                Linha.t12 = DT.Tables("table").Rows(i)("Base4").ToString.Trim
                Linha.t18 = DT.Tables("table").Rows(i)("Base5").ToString.Trim
                Linha.t25 = DT.Tables("table").Rows(i)("Base6").ToString.Trim
                Linha.t11 = DT.Tables("table").Rows(i)("Base7").ToString
                Linha.t08 = DT.Tables("table").Rows(i)("Base3").ToString
                Linha.tDinheiro = DT.Tables("table").Rows(i)("Dinheiro").ToString.Trim
                Linha.tOutroMeio = DT.Tables("table").Rows(i)("Outros").ToString.Trim
                Linha.PDV = 1
                Linha.Identificacao = CaixaEntrada
                Linha.Nome = NomeCaixaEntrada
                TabelaRel.Rows.Add(Linha)
            Next



            Dim dvRel As DataView
            dvRel = New DataView(TabelaRel)
            dvRel.Sort = "DataMovimento"


            ' The per-series table is filled from "table1" with the same column mapping. It has no
            ' DataMovimento, Identificacao or Nome, because the subreport gets those through
            ' formulas instead.
            Dim TabelaRelSub As New Relatorio.MapaResumoSubDataTable
            TabelaRelSub.Namespace = "MapaResumoSubNFC"

            Dim LinhaSub As Relatorio.MapaResumoSubRow
            For i = 0 To DT.Tables("table1").Rows.Count - 1
                LinhaSub = TabelaRelSub.NewRow
                LinhaSub.NroFabricacao = DT.Tables("table1").Rows(i)("NSerieSat").ToString.Trim
                LinhaSub.COOCuponsPrimeiro = DT.Tables("table1").Rows(i)("PrimeiroCFe").ToString()
                LinhaSub.COOCuponsUltimo = DT.Tables("table1").Rows(i)("UltimoCFe").ToString()
                LinhaSub.tDia = DT.Tables("table1").Rows(i)("Movimento").ToString.Trim
                LinhaSub.tCANtDESC = CDec(Funcoes.MyVal(DT.Tables("table1").Rows(i)("tCANtDesc").ToString))
                LinhaSub.tContabil = DT.Tables("table1").Rows(i)("ValorContabil").ToString.Trim
                LinhaSub.tSUBST = DT.Tables("table1").Rows(i)("Substrib").ToString.Trim
                LinhaSub.tISENTO = DT.Tables("table1").Rows(i)("Isento").ToString.Trim
                LinhaSub.tNTrib = DT.Tables("table1").Rows(i)("Naotrib").ToString.Trim
                LinhaSub.tISS = DT.Tables("table1").Rows(i)("ISS").ToString.Trim
                LinhaSub.tDebitado = CDec(Funcoes.MyVal(DT.Tables("table1").Rows(i)("TotalICMS").ToString))
                LinhaSub.tOutro = DT.Tables("table1").Rows(i)("Base2").ToString()
                LinhaSub.t07 = DT.Tables("table1").Rows(i)("Base1").ToString
                LinhaSub.t12 = DT.Tables("table1").Rows(i)("Base4").ToString.Trim
                LinhaSub.t18 = DT.Tables("table1").Rows(i)("Base5").ToString.Trim
                LinhaSub.t25 = DT.Tables("table1").Rows(i)("Base6").ToString.Trim
                LinhaSub.t11 = DT.Tables("table1").Rows(i)("Base7").ToString()
                LinhaSub.t08 = DT.Tables("table1").Rows(i)("Base3").ToString
                LinhaSub.tDinheiro = DT.Tables("table1").Rows(i)("Dinheiro").ToString.Trim
                LinhaSub.tOutroMeio = DT.Tables("table1").Rows(i)("Outros").ToString.Trim
                LinhaSub.PDV = 1
                TabelaRelSub.Rows.Add(LinhaSub)
            Next

            ' Both typed tables share one DataSet so each can be fetched by name below. DataSet
            ' lookup ignores case when only one table matches the name.
            Dim dtsSub As New DataSet
            dtsSub.Tables.Add(TabelaRelSub)
            dtsSub.Tables.Add(TabelaRel)


            Dim rptSubSat As New TORROREXFuncoes.rptNFC_MapaResumoSUB
            Dim RelNota As New ReportClass

            Dim rptSat As New TORROREXFuncoes.rptNFC_MapaResumo

            ' The generic ReportClass reference is pointed at the main NFC layout, and all later
            ' settings go through it.
            RelNota = rptSat

            ' The subreport is located by its embedded file name, so renaming it in the layout
            ' makes this lookup throw.
            RelNota.SetDataSource(dtsSub.Tables("MapaResumo"))
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").SetDataSource(dtsSub.Tables("MapaResumoSUB"))

            RelNota.DataDefinition.FormulaFields.Item("Title").Text = "'5 - Relatório Auxiliar de Faturamento NFC'"
            RelNota.DataDefinition.FormulaFields.Item("IE").Text = "'" + IE + "'"
            RelNota.DataDefinition.FormulaFields.Item("Endereco").Text = "'" + Endereco.Replace("'", "") + "'"
            RelNota.DataDefinition.FormulaFields.Item("Nome").Text = "'" + NomeCaixaEntrada.Replace("'", "") + "'"
            RelNota.DataDefinition.FormulaFields.Item("Identificacao").Text = "'" + CaixaEntrada + "'"

            ' Only an exact "S" (the default comparison is case-sensitive) selects 4.5%, and it is
            ' written to both the main report and the subreport. Any other value writes 3.20% to
            ' the main report only, so the subreport keeps the aliq2 defined in its layout.
            If RegimeEspecialICMS2 = "S" Then
                RelNota.DataDefinition.FormulaFields.Item("aliq2").Text = "'4.5%'"
                RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("aliq2").Text = "'4.5%'"
            Else
                RelNota.DataDefinition.FormulaFields.Item("aliq2").Text = "'3.20%'"
            End If
            ' The subreport does not inherit the main report's formulas, so the title, address,
            ' IE, name, identification and competence are set on it again.
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("Title").Text = "'Relatório Auxiliar de Faturamento NFC por Série '"
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("Endereco").Text = "'" + Endereco.Replace("'", "") + "'"
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("IE").Text = "'" + IE + "'"
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("Nome").Text = "'" + NomeCaixaEntrada.Replace("'", "") + "'"
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("Identificacao").Text = "'" + CaixaEntrada + "'"
            RelNota.Subreports("rptSAT_MapaResumoSUB.rpt").DataDefinition.FormulaFields.Item("Competencia").Text = "'" + Mes + "/" + Ano + "'"

            Dim rptViewer As New rptViewer
            rptViewer.rptDocument = RelNota
            rptViewer.ShowDialog()

        Catch ex As Exception
            ' Only the message is kept, so the caller receives a plain Exception without the
            ' original type or stack and must display it itself.
            Throw New Exception(ex.Message)

        End Try
    End Sub
End Class
