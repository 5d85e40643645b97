' Lists every row of the form's grid in a report of invoice items whose ICMS-ST retention tags are
' empty, titled for the competence month chosen in the date picker. Each grid row is copied into a
' typed report table. That table is wrapped in a DataSet and bound to a Crystal Reports document,
' along with formula fields for the inbox, the filter and the title. The report is then shown in a
' modal viewer and disposed.
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Public Sub RelAnaliseXMLemitidoComICMSSTVazio()

        Dim sTitulo As String = "24 - Analise XMLs emitidos com as Tags de Retenções de ICMS-ST não Preenchidas"
        Dim sMes As String
        Dim sAno As String

        sMes = Format(dtpCompetencia.Value.Month, "00")
        sAno = Format(dtpCompetencia.Value.Year, "0000")

        Try

            Dim dtRetencoesNaoPreenchidas As New Relatorio.RetencoesNaoPreenchidasDataTable
            dtRetencoesNaoPreenchidas.Namespace = "RetencoesNaoPreenchidas"

            For i As Integer = 0 To dtg.Rows.Count - 1

                Dim drRetencoesNaoPreenchidas As Relatorio.RetencoesNaoPreenchidasRow
                drRetencoesNaoPreenchidas = dtRetencoesNaoPreenchidas.NewRow

                With drRetencoesNaoPreenchidas
                    .NumeroNFE = dtg.Rows(i).Cells("NumeroNFE").Value.ToString()
                    .CNPJCPFEmitente = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim()
                    .razaosocial = dtg.Rows(i).Cells("razaosocial").Value.ToString.Trim()
                    .CodigoProduto = dtg.Rows(i).Cells("CodigoProduto").Value.ToString.Trim()
                    .Ativ39ICMS = dtg.Rows(i).Cells("Ativ39ICMS").Value.ToString.Trim()


                    ' CDate parses with the current culture before the date is reformatted as
                    ' day/month/year; a DBNull cell becomes an empty string, CDate throws, and the
                    ' Catch then abandons the whole report.
                    .DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim()), "dd/MM/yyyy")

                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim()
                    .CFOPItem = dtg.Rows(i).Cells("CFOPItem").Value.ToString.Trim()
                    .CSTUsadoCalculo = dtg.Rows(i).Cells("Tributacao").Value.ToString.Trim()


                    ' A DBNull amount leaves the column unset instead of zero, while text columns
                    ' turn DBNull into an empty string through ToString.
                    If (Not IsDBNull(dtg.Rows(i).Cells("vBCSTRet").Value)) Then
                        .vBCSTRet = CDec(dtg.Rows(i).Cells("vBCSTRet").Value.ToString())
                    End If
                    If (Not IsDBNull(dtg.Rows(i).Cells("vICMSSubstituto").Value)) Then
                        .vICMSSubstituto = CDec(dtg.Rows(i).Cells("vICMSSubstituto").Value.ToString())
                    End If

                    If (Not IsDBNull(dtg.Rows(i).Cells("vICMSSTRet").Value)) Then
                        .vICMSSTRet = CDec(dtg.Rows(i).Cells("vICMSSTRet").Value.ToString())
                    End If

                End With

                dtRetencoesNaoPreenchidas.Rows.Add(drRetencoesNaoPreenchidas)
            Next

            Dim DS As New DataSet
            DS.Tables.Add(dtRetencoesNaoPreenchidas)

            Dim rpt As New TORROREXFuncoes.rpt_RetencoesNaoPreenchidas
            rpt.SetDataSource(DS)

            ' Formula text must be a quoted Crystal string literal, so single quotes in the name
            ' are doubled, e.g. A'B becomes 'A''B (code) '.
            rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & Replace(Me.CaixaEntradaNome, "'", "''") & " (" & Me.CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields.Item("Filtro").Text = "'Competência: " & Val(sMes) & "/" & Val(sAno) & "'"
            rpt.DataDefinition.FormulaFields.Item("Title").Text = "'" & sTitulo & "'"

            ' ShowDialog blocks until the viewer closes; only then are the viewer and the report
            ' document released.
            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()
            rptV.Dispose()
            rpt.Close()
            rpt.Dispose()

        Catch ex As Exception
            ' Any failure while building rows or the report shows only its message, with the
            ' report title as caption.
            System.Windows.Forms.MessageBox.Show(ex.Message, sTitulo)
        End Try

    End Sub

End Class
