Imports System.Xml

Imports System.Data.SqlClient

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one detail row per grid row and one consolidated row per device (NroFabricacao), then
    ''' shows both tables in the viewer.
    ''' </summary>
    Public Sub RelMapaResumoRJ()

        ' The competence month and year are zero-padded, so month 3 gives "03".
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Me.Cursor = Cursors.WaitCursor


        ' These store fields are overwritten on every row, so the headers use the last row's
        ' values. On an empty grid they stay "".
        Dim Endereco As String = ""
        Dim IE As String = ""

        Dim CodigoCidade As String = ""
        Dim Nro As String = ""
        Dim Cidade As String = ""
        Dim IM As String = ""

        Dim X As Integer
        Dim Z As Integer

        Dim Dt As New Relatorio.MapaResumoDataTable
        Dt.Namespace = "MapaResumo"

        Me.ProgressBar1.Visible = True

        'ATRIBUI OS VALRES DE NOTA FISCAL PARA A TABELA 
        For X = 0 To Me.dtg.Rows.Count - 1


            ' This loop runs before the Try. A missing column, or a cell whose Value is Nothing,
            ' raises out of the method instead of reaching the message box.
            Dim NewRow As Relatorio.MapaResumoRow = Dt.NewRow

            NewRow.Identificacao = CaixaEntrada
            NewRow.DataMovimento = Me.dtg.Rows.Item(X).Cells("DT_DOC").Value.ToString.Trim
            NewRow.NroFabricacao = Me.dtg.Rows.Item(X).Cells("ECF_FAB").Value.ToString.Trim
            NewRow.Nome = NomeCaixaEntrada
            ' Val turns the cell into a number, so the PDV is padded to three digits. "7" gives
            ' "007", and text with no leading digits gives "000".
            NewRow.PDV = Format(Val(Me.dtg.Rows.Item(X).Cells("PDV").Value.ToString.Trim), "000")
            NewRow.GT = Me.dtg.Rows.Item(X).Cells("GTFinalDia").Value.ToString.Trim
            NewRow.CRZ = Me.dtg.Rows.Item(X).Cells("CRZ").Value.ToString.Trim
            NewRow.COOCuponsPrimeiro = Me.dtg.Rows.Item(X).Cells("COOCuponsPrimeiro").Value.ToString.Trim
            NewRow.COOCuponsUltimo = Me.dtg.Rows.Item(X).Cells("COOCuponsUltimo").Value.ToString.Trim
            NewRow.tDia = Me.dtg.Rows.Item(X).Cells("tDia").Value.ToString.Trim
            NewRow.Seq = Me.dtg.Rows.Item(X).Cells("Seq").Value.ToString.Trim
            NewRow.t08 = Me.dtg.Rows.Item(X).Cells("t08").Value.ToString.Trim
            ' The grid column for this total is named t9, not t09.
            NewRow.t09 = Me.dtg.Rows.Item(X).Cells("t9").Value.ToString.Trim
            NewRow.t20 = Me.dtg.Rows.Item(X).Cells("t20").Value.ToString.Trim
            NewRow.t13 = Me.dtg.Rows.Item(X).Cells("t13").Value.ToString.Trim
            NewRow.t12 = Me.dtg.Rows.Item(X).Cells("t12").Value.ToString.Trim
            NewRow.t14 = Me.dtg.Rows.Item(X).Cells("t14").Value.ToString.Trim
            NewRow.t19 = Me.dtg.Rows.Item(X).Cells("t19").Value.ToString.Trim
            NewRow.t26 = Me.dtg.Rows.Item(X).Cells("t26").Value.ToString.Trim
            NewRow.t27 = Me.dtg.Rows.Item(X).Cells("t27").Value.ToString.Trim
            NewRow.tSUBST = Me.dtg.Rows.Item(X).Cells("tSUBST").Value.ToString.Trim
            NewRow.tISENTO = Me.dtg.Rows.Item(X).Cells("tISENTO").Value.ToString.Trim
            NewRow.tNTrib = Me.dtg.Rows.Item(X).Cells("tNTrib").Value.ToString.Trim
            ' Val reads only a dot as the decimal separator, so commas become dots first. "12,50"
            ' and "3,10" add up to 15.6. Cells must not carry thousands separators, because Val
            ' stops at the second dot.
            NewRow.tCANtDesc = Val(Me.dtg.Rows.Item(X).Cells("tCAN").Value.ToString.Trim.Replace(",", ".")) + Val(Me.dtg.Rows.Item(X).Cells("tDesconto").Value.ToString.Trim.Replace(",", "."))
            NewRow.tISS = Me.dtg.Rows.Item(X).Cells("tISS").Value.ToString.Trim
            NewRow.tContabil = Me.dtg.Rows.Item(X).Cells("tContabil").Value.ToString.Trim
            ' The debited total comes from the tDebitado_RJ column.
            NewRow.tDebitado = Me.dtg.Rows.Item(X).Cells("tDebitado_RJ").Value.ToString.Trim

            Endereco = Me.dtg.Rows.Item(X).Cells("Endereco").Value.ToString.Trim
            IE = Me.dtg.Rows.Item(X).Cells("IE").Value.ToString.Trim

            CodigoCidade = Me.dtg.Rows.Item(X).Cells("CodigoCidade").Value.ToString.Trim
            Nro = Me.dtg.Rows.Item(X).Cells("nro").Value.ToString.Trim
            IM = Me.dtg.Rows.Item(X).Cells("InscricaoMunicipal").Value.ToString.Trim
            Cidade = Me.dtg.Rows.Item(X).Cells("Cidade").Value.ToString.Trim

            Dt.Rows.Add(NewRow)

        Next

        Me.Cursor = Cursors.WaitCursor

        Dim DtSub As New Relatorio.MapaResumoSubDataTable
        DtSub.Namespace = "MapaResumoSub"

        'POPULA A DATATABLE SUB ( CONSOLIDADA)

        For X = 0 To Dt.Rows.Count - 1

            ' A linear search for a consolidated row with the same trimmed NroFabricacao. The
            ' match is exact and case-sensitive.
            For Z = 0 To DtSub.Rows.Count - 1

                If DtSub.Rows.Item(Z).Item("NroFabricacao").ToString.Trim = Dt.Rows.Item(X).Item("NroFabricacao").ToString.Trim Then

                    ' Numeric totals add up into the device's row. PDV, Seq and the first and last
                    ' COO keep the values of that device's first row.
                    DtSub.Rows.Item(Z).Item("GT") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("GT")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("GT"))
                    ' Keeps the first four characters of the stored CRZ and appends this row's
                    ' CRZ. With four-digit counters 1234, 1250 and 1260 in grid order, the result
                    ' is "1234/1260", so row order sets the first and last values.
                    DtSub.Rows.Item(Z).Item("CRZ") = Mid(DtSub.Rows.Item(Z).Item("CRZ"), 1, 4) & "/" & Val(Dt.Rows.Item(X).Item("CRZ").ToString.Trim)
                    DtSub.Rows.Item(Z).Item("tDia") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tDia")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tDia"))
                    DtSub.Rows.Item(Z).Item("t08") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t08")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t08"))
                    DtSub.Rows.Item(Z).Item("t09") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t09")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t09"))
                    DtSub.Rows.Item(Z).Item("t12") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t12")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t12"))
                    DtSub.Rows.Item(Z).Item("t13") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t13")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t13"))
                    DtSub.Rows.Item(Z).Item("t14") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t14")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t14"))
                    DtSub.Rows.Item(Z).Item("t19") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t19")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t19"))
                    DtSub.Rows.Item(Z).Item("t20") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t20")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t20"))
                    DtSub.Rows.Item(Z).Item("t26") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t26")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t26"))
                    DtSub.Rows.Item(Z).Item("t27") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("t27")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("t27"))
                    DtSub.Rows.Item(Z).Item("tSUBST") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tSUBST")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tSUBST"))
                    DtSub.Rows.Item(Z).Item("tISENTO") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tISENTO")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tISENTO"))
                    DtSub.Rows.Item(Z).Item("tNTrib") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tNTrib")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tNTrib"))
                    DtSub.Rows.Item(Z).Item("tCANtDesc") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tCANtDesc")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tCANtDesc"))
                    DtSub.Rows.Item(Z).Item("tISS") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tISS")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tISS"))
                    DtSub.Rows.Item(Z).Item("tContabil") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tContabil")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tContabil"))
                    DtSub.Rows.Item(Z).Item("tDebitado") = Funcoes.MyVal(DtSub.Rows.Item(Z).Item("tDebitado")) + Funcoes.MyVal(Dt.Rows.Item(X).Item("tDebitado"))

                    ' The row was merged, so skip creating a new consolidated row.
                    GoTo ProximoVasio

                End If

            Next


            Dim newRowSub As Relatorio.MapaResumoSubRow = DtSub.NewRow
            newRowSub.NroFabricacao = Dt.Rows.Item(X).Item("NroFabricacao").ToString.Trim
            newRowSub.PDV = Dt.Rows.Item(X).Item("PDV").ToString.Trim
            newRowSub.GT = Dt.Rows.Item(X).Item("GT").ToString.Trim
            ' Val drops leading zeros, so "0123" is stored as "123".
            newRowSub.CRZ = Val(Dt.Rows.Item(X).Item("CRZ").ToString.Trim)
            newRowSub.COOCuponsPrimeiro = Dt.Rows.Item(X).Item("COOCuponsPrimeiro").ToString.Trim
            newRowSub.COOCuponsUltimo = Dt.Rows.Item(X).Item("COOCuponsUltimo").ToString.Trim
            newRowSub.tDia = Dt.Rows.Item(X).Item("tDia").ToString.Trim
            newRowSub.Seq = Dt.Rows.Item(X).Item("Seq").ToString.Trim
            newRowSub.t08 = Dt.Rows.Item(X).Item("t08").ToString
            newRowSub.t09 = Dt.Rows.Item(X).Item("t09").ToString
            newRowSub.t12 = Dt.Rows.Item(X).Item("t12").ToString
            newRowSub.t13 = Dt.Rows.Item(X).Item("t13").ToString
            newRowSub.t14 = Dt.Rows.Item(X).Item("t14").ToString
            newRowSub.t19 = Dt.Rows.Item(X).Item("t19").ToString
            newRowSub.t20 = Dt.Rows.Item(X).Item("t20").ToString
            newRowSub.t26 = Dt.Rows.Item(X).Item("t26").ToString
            newRowSub.t27 = Dt.Rows.Item(X).Item("t27").ToString
            newRowSub.tSUBST = Dt.Rows.Item(X).Item("tSUBST").ToString
            newRowSub.tISENTO = Dt.Rows.Item(X).Item("tISENTO").ToString
            newRowSub.tNTrib = Dt.Rows.Item(X).Item("tNTrib").ToString
            newRowSub.tCANtDESC = Dt.Rows.Item(X).Item("tCANtDesc").ToString
            newRowSub.tISS = Dt.Rows.Item(X).Item("tISS").ToString
            newRowSub.tContabil = Dt.Rows.Item(X).Item("tContabil").ToString
            newRowSub.tDebitado = Dt.Rows.Item(X).Item("tDebitado").ToString

            DtSub.Rows.Add(newRowSub)

ProximoVasio:

        Next

        Try

            Dim ds As New DataSet
            Dim Dsub As New DataSet

            ' Dt and DtSub are new on each call. A DataTable can belong to only one DataSet.
            ds.Tables.Add(Dt)
            Dsub.Tables.Add(DtSub)

            Dim rpt As New ReportClass

            Dim SubRpt As New TORROREXFuncoes.rptECF_MapaResumoSUB

            Dim rptECF_MapaResumoRJ As New rptECF_MapaResumo_RJ_Novo2

            rpt = rptECF_MapaResumoRJ


            rpt.SetDataSource(ds)

            ' The subreport name must match the one in the report definition. An unknown name
            ' throws, and the Catch reports it.
            rpt.Subreports("rptECF_MapaResumoSUB").SetDataSource(Dsub)


            ' Values are inserted as single-quoted Crystal string literals, so they must not
            ' contain a single quote.
            rpt.DataDefinition.FormulaFields.Item("Endereco").Text = "'" & Endereco & "'"
            rpt.DataDefinition.FormulaFields.Item("IE").Text = "'" & IE & "'"

            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Endereco").Text = "'" & Endereco & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("IE").Text = "'" & IE & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Nome").Text = "'" & NomeCaixaEntrada & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Identificacao").Text = "'" & CaixaEntrada & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Cidade").Text = "'" & Cidade & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Numero").Text = "'" & Nro & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("IM").Text = "'" & IM & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("UF").Text = "'" & UF & "'"
            rpt.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' rptECF_MapaResumoRJ is the same object as rpt, so these fields land on the main
            ' report.
            rptECF_MapaResumoRJ.DataDefinition.FormulaFields.Item("Cidade").Text = "'" & Cidade & "'"
            rptECF_MapaResumoRJ.DataDefinition.FormulaFields.Item("Numero").Text = "'" & Nro & "'"
            rptECF_MapaResumoRJ.DataDefinition.FormulaFields.Item("CodigoCidade").Text = "'" & CodigoCidade & "'"
            rptECF_MapaResumoRJ.DataDefinition.FormulaFields.Item("IM").Text = "'" & IM & "'"
            rptECF_MapaResumoRJ.DataDefinition.FormulaFields.Item("UF").Text = "'" & UF & "'"

            Dim Frm As New rptViewer

            Frm.rptDocument = rptECF_MapaResumoRJ

            Frm.ShowDialog()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally

            ' The cursor is reset only after the viewer closes or an error is shown.
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Lists issued or received invoices from the grid, using the entries or exits layout that
    ''' cmbTipoDocumento picks.
    ''' </summary>
    Public Sub RelNFsRecebidasGrupoDormenia()

        Dim NewRow As Relatorio.RelNFEntradasRecebidasDORMENIARow

        Dim Dt As New Relatorio.RelNFEntradasRecebidasDORMENIADataTable
        Dt.Namespace = "Notas"

        Dim X As Integer

        ' Like the summary report, this loop runs outside the Try, so a missing column or a null
        ' cell is not caught.
        For X = 0 To Me.dtg.Rows.Count - 1

            NewRow = Dt.NewRow

            NewRow.NUM_DOC = Me.dtg.Rows.Item(X).Cells("Numero").Value.ToString
            NewRow.DataEmissao = Me.dtg.Rows.Item(X).Cells("DataEmissao").Value.ToString
            NewRow.CNPJCPFEmitente = Me.dtg.Rows.Item(X).Cells("CNPJCPFEmitente").Value.ToString
            NewRow.RazaoSocialEmitente = Me.dtg.Rows.Item(X).Cells("RazaoSocialEmitente").Value.ToString
            NewRow.UFEmitente = Me.dtg.Rows.Item(X).Cells("UFEmitente").Value.ToString
            NewRow.COD_PART = Me.dtg.Rows.Item(X).Cells("CnpjCpf").Value.ToString
            NewRow.R150_PART_NOME = Me.dtg.Rows.Item(X).Cells("RazaoSocial").Value.ToString
            NewRow.R150_PART_UF = Me.dtg.Rows.Item(X).Cells("UF").Value.ToString
            NewRow.VL_DOC = Me.dtg.Rows.Item(X).Cells("ValorTotal").Value.ToString

            NewRow.VL_DOC = Me.dtg.Rows.Item(X).Cells("ValorTotal").Value.ToString
            NewRow.Operacao = Me.dtg.Rows.Item(X).Cells("Operacao").Value.ToString

            ' Observacao is optional. Without it, Status stays unset for every row.
            If dtg.Columns.Contains("Observacao") Then

                NewRow.Status = Me.dtg.Rows.Item(X).Cells("Observacao").Value.ToString


            End If


            Dt.Rows.Add(NewRow)

        Next


        Try


            Dim Ds As New DataSet

            Ds.Tables.Add(Dt)

            Dim rpt As New ReportClass

            Dim rpt_NFEntradasRecebidasGrupoDormenia As New rpt_NFEntradasRecebidasGrupoDormenia


            Dim rpt_NFSaidasRecebidasGrupoDormenia As New TORROREXFuncoes.rpt_NFSaidasRecebidasGrupoDormenia
            Dim rpt_NFSaidasRecebidasGrupoDormenia_COM_OBS As New rpt_NFSaidasRecebidasGrupoDormenia_COM_OBS

            ' The layout is chosen by whether the combo text contains "Saída". For exits, internal
            ' homologation users get the layout with observations.
            If cmbTipoDocumento.Text.Contains("Saída") Then

                rpt = rpt_NFSaidasRecebidasGrupoDormenia

                If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then

                    rpt = rpt_NFSaidasRecebidasGrupoDormenia_COM_OBS

                End If


            Else

                rpt = rpt_NFEntradasRecebidasGrupoDormenia

            End If

            rpt.SetDataSource(Ds)

            If SemNotaCasada = True Then

                ' TITULO E SUBTITULO DA IMPRESSÃO
                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'17 - Notas De Saídas Emitidas pelo Grupo " +
                                                                         IIf(cmbTipoDocumento.Text.Contains("Saída"), " - Pendentes", "") + "'"

            Else

                ' TITULO E SUBTITULO DA IMPRESSÃO
                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'17 - Notas De Saídas Emitidas pelo Grupo " +
                                                                        IIf(cmbTipoDocumento.Text.Contains("Saída"), "- Completo", "") + "'"

            End If


            ' This title is set last on purpose, because it must override the title chosen just
            ' above.
            If btnNotasEmitidasSaidas.Checked Then

                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'18 - Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário '"

            End If

            'SUBTITULO QUANDO NÃO HÁ AS NOTAS CASANDO NA IMPRESSAO
            If Dt.Rows.Count = 0 Then

                ' An empty grid still opens the report, showing only this message.
                rpt.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            Else

                rpt.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'As Notas Fiscais de Saídas que não possuírem Eventos " &
                                                                          "vinculados no XML, serão confrontadas com as Notas Fiscais de Entradas ( Loja Destinatária).'"

            End If

            ' The header shows the code followed by the name in parentheses.
            rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            Dim Frm As New rptViewer

            Frm.rptDocument = rpt
            Frm.ShowDialog()

        Catch ex As Exception

            ' ex.ToString includes the stack trace, not just the message.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "MENSGAGEM")

        End Try

    End Sub

End Class
