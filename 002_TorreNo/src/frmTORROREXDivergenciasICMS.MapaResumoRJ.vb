' Builds a Crystal Reports summary map from the rows of the dtg grid and shows it in a modal
' viewer. RelMapaResumoRJ copies each grid row into a detail table. It then folds those rows into
' a second table that holds one row per NroFabricacao, summing the money columns and joining CRZ
' counters. The detail table feeds the main report and the grouped table feeds the subreport
' "rptECF_MapaResumoSUB". Header values such as address, IE, city and competence go in as quoted
' formula-field text.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in three stages: read the grid, group by device, then bind and display. Only the third
    ''' stage is inside Try, so a conversion error in either loop reaches the caller with no message
    ''' box.
    ''' </summary>
    Public Sub RelMapaResumoRJ()

        ' Month 3 gives "03". MesMM and AnoYYYY are used only to build the "MM/YYYY" Competencia
        ' formula for the subreport.
        Dim MesMM As String = Format(dtpCompetencia.Value.Month, "00")
        Dim AnoYYYY As String = Format(dtpCompetencia.Value.Year, "0000")

        Me.Cursor = Cursors.WaitCursor

        ' These header values are overwritten on every grid row, so the report shows those of the
        ' last row. If the grid is empty, they stay as the empty strings set below.
        Dim Endereco, IE, CodigoCidade, Cidade, Numero, InscricaoMunicipal As String
        Endereco = ""
        IE = ""
        CodigoCidade = ""
        Numero = ""
        InscricaoMunicipal = ""
        Cidade = ""

        Dim MapaResumoTbl As New Relatorio.MapaResumoDataTable
        With MapaResumoTbl
            .Namespace = "MapaResumo"
        End With


        ProgressBar1.Visible = True

        Dim c As Integer

        ' CDate and CDec parse the trimmed cell text with the current culture, so a blank or
        ' non-numeric cell throws here.
        For c = 0 To dtg.Rows.Count - 1

            Dim Dwn As Relatorio.MapaResumoRow = MapaResumoTbl.NewRow

            Dwn.Identificacao = CaixaEntrada
            Dwn.DataMovimento = CDate(dtg.Rows(c).Cells("DT_DOC").Value.ToString.Trim)
            Dwn.NroFabricacao = dtg.Rows(c).Cells("ECF_FAB").Value.ToString.Trim
            Dwn.Nome = NomeCaixaEntrada

            ' Val reads the leading number and "000" pads it, so a PDV of "7" becomes "007".
            Dwn.PDV = Format(Val(dtg.Rows(c).Cells("PDV").Value.ToString.Trim), "000")

            Dwn.GT = CDec(dtg.Rows(c).Cells("GTFinalDia").Value.ToString.Trim)
            Dwn.CRZ = dtg.Rows(c).Cells("CRZ").Value.ToString.Trim
            Dwn.COOCuponsPrimeiro = dtg.Rows(c).Cells("COOCuponsPrimeiro").Value.ToString.Trim
            Dwn.COOCuponsUltimo = dtg.Rows(c).Cells("COOCuponsUltimo").Value.ToString.Trim
            Dwn.tDia = CDec(dtg.Rows(c).Cells("tDia").Value.ToString.Trim)
            Dwn.Seq = dtg.Rows(c).Cells("Seq").Value.ToString.Trim
            Dwn.t08 = CDec(dtg.Rows(c).Cells("t08").Value.ToString.Trim)
            ' The grid column read here is named "t9", while the target field is t09.
            Dwn.t09 = CDec(dtg.Rows(c).Cells("t9").Value.ToString.Trim)
            Dwn.t20 = CDec(dtg.Rows(c).Cells("t20").Value.ToString.Trim)
            Dwn.t13 = CDec(dtg.Rows(c).Cells("t13").Value.ToString.Trim)
            Dwn.t12 = CDec(dtg.Rows(c).Cells("t12").Value.ToString.Trim)
            Dwn.t14 = CDec(dtg.Rows(c).Cells("t14").Value.ToString.Trim)
            Dwn.t19 = CDec(dtg.Rows(c).Cells("t19").Value.ToString.Trim)
            Dwn.t26 = CDec(dtg.Rows(c).Cells("t26").Value.ToString.Trim)

            Dwn.t27 = CDec(dtg.Rows(c).Cells("t27").Value.ToString.Trim)
            Dwn.tSUBST = CDec(dtg.Rows(c).Cells("tSUBST").Value.ToString.Trim)
            Dwn.tISENTO = CDec(dtg.Rows(c).Cells("tISENTO").Value.ToString.Trim)
            Dwn.tNTrib = CDec(dtg.Rows(c).Cells("tNTrib").Value.ToString.Trim)

            ' Val only accepts a period as the decimal mark, so commas are swapped first. For
            ' example, "1,50" and "2,25" give 1.5 + 2.25 = 3.75 before CDec.
            Dwn.tCANtDesc = CDec(Val(dtg.Rows(c).Cells("tCAN").Value.ToString.Trim.Replace(",", ".")) + Val(dtg.Rows(c).Cells("tDesconto").Value.ToString.Trim.Replace(",", ".")))
            Dwn.tISS = CDec(dtg.Rows(c).Cells("tISS").Value.ToString.Trim)
            Dwn.tContabil = CDec(dtg.Rows(c).Cells("tContabil").Value.ToString.Trim)
            ' The debited total comes from the "tDebitado_RJ" grid column.
            Dwn.tDebitado = CDec(dtg.Rows(c).Cells("tDebitado_RJ").Value.ToString.Trim)

            ' Only these values feed the report headers; they never go into the detail rows.
            Endereco = dtg.Rows(c).Cells("Endereco").Value.ToString.Trim
            IE = dtg.Rows(c).Cells("IE").Value.ToString.Trim
            CodigoCidade = dtg.Rows(c).Cells("CodigoCidade").Value.ToString.Trim

            Numero = dtg.Rows(c).Cells("nro").Value.ToString.Trim
            InscricaoMunicipal = dtg.Rows(c).Cells("InscricaoMunicipal").Value.ToString.Trim
            Cidade = dtg.Rows(c).Cells("Cidade").Value.ToString.Trim

            MapaResumoTbl.Rows.Add(Dwn)
        Next

        Me.Cursor = Cursors.WaitCursor

        ' Grouped table: each NroFabricacao gets one row, and every later detail row with that
        ' number is added into it.
        Dim MapaResumoSubTbl As New Relatorio.MapaResumoSubDataTable
        With MapaResumoSubTbl
            .Namespace = "MapaResumoSub"
        End With

        Dim SubI As Integer
        Dim SubS As Integer

        ' For each detail row, a linear scan of the grouped rows built so far looks for the same
        ' manufacturing number, so the cost grows with rows times devices.
        For c = 0 To MapaResumoTbl.Rows.Count - 1

            'Check if the manufacturing number of this row already exists in the summary table
            SubI = 0
            ' The upper bound is read again on every outer pass because the grouped table grows as
            ' new devices are added.
            SubS = MapaResumoSubTbl.Rows.Count - 1

            While SubI <= SubS
                'If duplicate exists then update the row
                If MapaResumoSubTbl.Rows(SubI)("NroFabricacao").ToString.Trim = MapaResumoTbl.Rows(c)("NroFabricacao").ToString.Trim Then

                    ' GT and each total below are summed per device through Funcoes.MyVal.
                    MapaResumoSubTbl.Rows(SubI)("GT") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("GT")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("GT"))
                    ' Keeps the first counter of the stored CRZ (the text before any slash) and
                    ' appends the current row's CRZ, so a device reads first/latest. For
                    ' example, 1234 followed by 1240 gives "1234/1240".
                    MapaResumoSubTbl.Rows(SubI)("CRZ") = Split(MapaResumoSubTbl.Rows(SubI)("CRZ").ToString, "/")(0) & "/" & Val(MapaResumoTbl.Rows(c)("CRZ").ToString.Trim)
                    MapaResumoSubTbl.Rows(SubI)("tDia") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tDia")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tDia"))
                    MapaResumoSubTbl.Rows(SubI)("t08") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t08")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t08"))
                    MapaResumoSubTbl.Rows(SubI)("t09") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t09")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t09"))
                    MapaResumoSubTbl.Rows(SubI)("t12") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t12")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t12"))
                    MapaResumoSubTbl.Rows(SubI)("t13") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t13")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t13"))
                    MapaResumoSubTbl.Rows(SubI)("t14") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t14")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t14"))
                    MapaResumoSubTbl.Rows(SubI)("t19") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t19")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t19"))
                    MapaResumoSubTbl.Rows(SubI)("t20") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t20")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t20"))

                    MapaResumoSubTbl.Rows(SubI)("t26") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t26")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t26"))
                    MapaResumoSubTbl.Rows(SubI)("t27") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("t27")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("t27"))
                    MapaResumoSubTbl.Rows(SubI)("tSUBST") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tSUBST")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tSUBST"))
                    MapaResumoSubTbl.Rows(SubI)("tISENTO") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tISENTO")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tISENTO"))
                    MapaResumoSubTbl.Rows(SubI)("tNTrib") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tNTrib")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tNTrib"))

                    MapaResumoSubTbl.Rows(SubI)("tCANtDesc") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tCANtDesc")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tCANtDesc"))
                    MapaResumoSubTbl.Rows(SubI)("tISS") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tISS")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tISS"))
                    MapaResumoSubTbl.Rows(SubI)("tContabil") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tContabil")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tContabil"))
                    MapaResumoSubTbl.Rows(SubI)("tDebitado") = Me.Funcoes.MyVal(MapaResumoSubTbl.Rows(SubI)("tDebitado")) + Me.Funcoes.MyVal(MapaResumoTbl.Rows(c)("tDebitado"))

                    ' Skips the add block below after the first match, so a device never gets a
                    ' second grouped row.
                    GoTo ProximoItem20

                End If
                SubI += 1
            End While

            'Else add the row to the summary table
            Dim DwnSub As Relatorio.MapaResumoSubRow = MapaResumoSubTbl.NewRow
            ' Reached only when no grouped row matched, so this detail row starts a new device
            ' entry.
            DwnSub.NroFabricacao = MapaResumoTbl.Rows(c)("NroFabricacao").ToString.Trim
            DwnSub.PDV = MapaResumoTbl.Rows(c)("PDV").ToString.Trim
            DwnSub.GT = MapaResumoTbl.Rows(c)("GT").ToString.Trim
            ' Val drops leading zeros, so "0012" is stored as 12. A later row for the same device
            ' then turns it into, for example, "12/15".
            DwnSub.CRZ = Val(MapaResumoTbl.Rows(c)("CRZ").ToString.Trim)
            ' The COO range and Seq are taken from the first row of each device only; the merge
            ' branch above never updates them.
            DwnSub.COOCuponsPrimeiro = MapaResumoTbl.Rows(c)("COOCuponsPrimeiro").ToString.Trim
            DwnSub.COOCuponsUltimo = MapaResumoTbl.Rows(c)("COOCuponsUltimo").ToString.Trim
            DwnSub.tDia = MapaResumoTbl.Rows(c)("tDia").ToString.Trim
            DwnSub.Seq = MapaResumoTbl.Rows(c)("Seq").ToString.Trim
            DwnSub.t08 = MapaResumoTbl.Rows(c)("t08").ToString
            DwnSub.t09 = MapaResumoTbl.Rows(c)("t09").ToString
            DwnSub.t12 = MapaResumoTbl.Rows(c)("t12").ToString
            DwnSub.t13 = MapaResumoTbl.Rows(c)("t13").ToString
            DwnSub.t14 = MapaResumoTbl.Rows(c)("t14").ToString
            DwnSub.t19 = MapaResumoTbl.Rows(c)("t19").ToString
            DwnSub.t20 = MapaResumoTbl.Rows(c)("t20").ToString

            DwnSub.t26 = MapaResumoTbl.Rows(c)("t26").ToString
            DwnSub.t27 = MapaResumoTbl.Rows(c)("t27").ToString
            DwnSub.tSUBST = MapaResumoTbl.Rows(c)("tSUBST").ToString
            DwnSub.tISENTO = MapaResumoTbl.Rows(c)("tISENTO").ToString
            DwnSub.tNTrib = MapaResumoTbl.Rows(c)("tNTrib").ToString

            DwnSub.tCANtDESC = MapaResumoTbl.Rows(c)("tCANtDesc").ToString
            DwnSub.tISS = MapaResumoTbl.Rows(c)("tISS").ToString
            DwnSub.tContabil = MapaResumoTbl.Rows(c)("tContabil").ToString
            DwnSub.tDebitado = MapaResumoTbl.Rows(c)("tDebitado").ToString

            MapaResumoSubTbl.Rows.Add(DwnSub)

' Target of the GoTo; both the merge path and the add path continue with the next detail row from
' here.
ProximoItem20:
        Next

        Try

            ' Each table goes into its own DataSet, so the main report and the subreport each get
            ' a source holding only their own table.
            Dim myDataSetMapaResumo As New DataSet
            Dim myDataSetMapaResumoSub As New DataSet

            myDataSetMapaResumo.Tables.Add(MapaResumoTbl)
            myDataSetMapaResumoSub.Tables.Add(MapaResumoSubTbl)

            ' This new ReportClass is replaced by the typed report two lines below; only that
            ' typed instance is bound and shown.
            Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim SubreportMapaResumo As New rptECF_MapaResumoSUB
            Dim reportDocumentMapaResumo As New rptECF_MapaResumo_RJ_Novo2

            rptDocument = reportDocumentMapaResumo
            rptDocument.SetDataSource(myDataSetMapaResumo)

            ' The subreport name must match the one in the report design. A wrong name throws, and
            ' the Catch below reports it.
            rptDocument.Subreports("rptECF_MapaResumoSUB").SetDataSource(myDataSetMapaResumoSub)
            ' Each value is wrapped in single quotes to become a Crystal string literal, so single
            ' quotes are removed from the address and the name.
            rptDocument.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            ' The main report receives Endereco and IE through rptDocument; the remaining
            ' main-report fields are set through reportDocumentMapaResumo, which is the same
            ' object.
            rptDocument.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"

            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            ' Quotes are stripped from the name for the same reason as the address: the value is
            ' wrapped in single quotes.
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"

            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Cidade").Text = "'" & Cidade & "'"
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Numero").Text = "'" & Numero & "'"

            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("IM").Text = "'" & InscricaoMunicipal & "'"
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("UF").Text = "'" & UF & "'"
            ' Competence is passed as one quoted string, for example '03/' followed by the
            ' four-digit year.
            rptDocument.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Competencia").Text = "'" & MesMM & "/" & AnoYYYY & "'"

            ' The main report receives the city code; the subreport does not.
            reportDocumentMapaResumo.DataDefinition.FormulaFields("Cidade").Text = "'" & Cidade & "'"
            reportDocumentMapaResumo.DataDefinition.FormulaFields("Numero").Text = "'" & Numero & "'"
            reportDocumentMapaResumo.DataDefinition.FormulaFields("CodigoCidade").Text = "'" & CodigoCidade & "'"
            reportDocumentMapaResumo.DataDefinition.FormulaFields("IM").Text = "'" & InscricaoMunicipal & "'"
            reportDocumentMapaResumo.DataDefinition.FormulaFields("UF").Text = "'" & UF & "'"

            ' ShowDialog blocks until the viewer is closed, so Finally runs only after the report
            ' is dismissed.
            Dim FormPrinc As New rptViewer
            FormPrinc.rptDocument = reportDocumentMapaResumo
            FormPrinc.ShowDialog()

        Catch ex As Exception

            ' Any error while binding or showing the report is shown as a message. Exit Sub still
            ' runs Finally, so the cursor is reset.
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally

            ' This reset covers both the normal return and the error path of the Try block.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

End Class
