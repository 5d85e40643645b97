' Builds a printable report from the rows currently shown in the grid dtg. Each grid row is copied
' into a typed report table, which is wrapped in a DataSet. The DataSet is bound to one of three
' Crystal Reports layouts, picked from the document-type combo text and the logged-in user. Title
' and subtitle formulas are then filled from form state, and the report opens in a modal viewer.
Imports System.Xml

Imports System.Data.SqlClient

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The grid copy runs before the Try, so only report selection, formula setup and display fall
    ''' under the message-box handler.
    ''' </summary>
    Public Sub RelNFsRecebidasGrupoDormenia()

        Dim NewRow As Relatorio.RelNFEntradasRecebidasDORMENIARow

        Dim Dt As New Relatorio.RelNFEntradasRecebidasDORMENIADataTable
        Dt.Namespace = "Notas"

        Dim X As Integer

        ' With zero grid rows the loop body never runs and the table stays empty, which later
        ' selects the "no information" subtitle.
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

            ' Status is only filled when the grid has an Observacao column; otherwise it keeps the
            ' typed row's default.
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

            ' All three layouts are created up front. For example, "Saída" in the combo with an
            ' internal homologation user gives the COM_OBS layout, while any text without "Saída"
            ' gives the entries layout.
            If cmbTipoDocumento.Text.Contains("Saída") Then

                rpt = rpt_NFSaidasRecebidasGrupoDormenia

                If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then

                    rpt = rpt_NFSaidasRecebidasGrupoDormenia_COM_OBS

                End If


            Else

                rpt = rpt_NFEntradasRecebidasGrupoDormenia

            End If

            rpt.SetDataSource(Ds)

            ' The suffix applies only when the combo text contains "Saída": " - Pendentes" if
            ' SemNotaCasada is set, "- Completo" otherwise; any other text gets no suffix.
            If SemNotaCasada = True Then

                ' TITULO E SUBTITULO DA IMPRESSÃO
                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'17 - Notas De Saídas Emitidas pelo Grupo " +
                                                                         IIf(cmbTipoDocumento.Text.Contains("Saída"), " - Pendentes", "") + "'"

            Else

                ' TITULO E SUBTITULO DA IMPRESSÃO
                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'17 - Notas De Saídas Emitidas pelo Grupo " +
                                                                        IIf(cmbTipoDocumento.Text.Contains("Saída"), "- Completo", "") + "'"

            End If


            ' This check comes after the title logic above, so a checked button replaces whichever
            ' title was set there.
            If btnNotasEmitidasSaidas.Checked Then

                rpt.DataDefinition.FormulaFields.Item("Title").Text = "'18 - Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário '"

            End If

            'SUBTITULO QUANDO NÃO HÁ AS NOTAS CASANDO NA IMPRESSAO
            If Dt.Rows.Count = 0 Then

                rpt.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            Else

                ' The note is shown only when the table has rows; an empty table gets the
                ' no-information message instead.
                rpt.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'As Notas Fiscais de Saídas que não possuírem Eventos " &
                                                                          "vinculados no XML, serão confrontadas com as Notas Fiscais de Entradas ( Loja Destinatária).'"

            End If

            ' Formula text must be a quoted literal, so apostrophes are stripped from the name to
            ' keep it from closing the literal early.
            rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' The month is padded to two digits, so month 7 prints as "07" before the four-digit
            ' year.
            rpt.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            Dim Frm As New rptViewer

            Frm.rptDocument = rpt
            ' ShowDialog blocks until the viewer is closed, so the method returns only afterwards.
            Frm.ShowDialog()

        Catch ex As Exception

            ' Shows the full exception text, including the stack trace, for any failure such as a
            ' formula field name missing from the chosen layout.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "MENSGAGEM")

        End Try

    End Sub

End Class
