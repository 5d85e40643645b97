' Prints a report of NFe entry items whose ICMS-ST retention tags are left empty, from a menu
' click on a partial form. The handler checks the model and asks the user to confirm. It then runs
' a stored procedure over OLE DB for the current entry box and date range, copies each result row
' into a typed report table, and binds that table to a Crystal report shown in a modal viewer. Any
' exception after confirmation ends in an error message box instead of a report.
Imports System.Web.HttpUtility
Imports TORROREXFuncoes
Imports System.Net.Mail
Imports System.Data.OleDb

Partial Public Class frm08
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click

        ' Only the exact text "NFe" proceeds; any other model, including an empty combo, stops
        ' before the database is touched.
        If cmbModelo.Text <> "NFe" Then
            MsgBox("Relatório Disponivel Apenas Para Modelo NFe.", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja imprimir o Relatório de Retenções de ICMS-ST não Preenchidas?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim Conn_SPED As OleDbConnection
        Dim com_SPED As OleDbCommand

        Conn_SPED = New OleDbConnection
        com_SPED = New OleDbCommand

        ' The connection is never opened here, because OleDbDataAdapter.Fill opens a closed
        ' connection and closes it again afterwards.
        Conn_SPED.ConnectionString = ConnectionStringSPED
        com_SPED.Connection = Conn_SPED

        Try

            Dim dtRetencoesNaoPreenchidas As New TorreNo.Relatorio.RetencoesNaoPreenchidasDataTable
            dtRetencoesNaoPreenchidas.Namespace = "RetencoesNaoPreenchidas"

            Dim dsRetencoesNaoPreenchidas As New DataSet
            Dim sql As String = ""

            ' OLE DB binds the ? placeholders by position, so the parameters below must be added
            ' in the order CaixaEntrada, DataInicial, DataFinal; the names passed to AddWithValue
            ' do not drive binding.
            sql = "EXEC PrTORROREXDivergNFEEntrada_R "
            sql += " @TipoRelatorio = '1', "
            sql += " @CaixaEntrada = ?, "

            sql += " @DataInicial = ?, "
            sql += " @DataFinal = ?"

            com_SPED.CommandText = sql
            ' When Identificacao is Nothing, the coalesce sends DBNull.Value so the procedure
            ' receives SQL NULL.
            com_SPED.Parameters.AddWithValue("@CaixaEntrada", If(CObj(Identificacao), DBNull.Value))
            ' Dates go out as year-month-day text, which does not depend on the machine's culture
            ' settings.
            com_SPED.Parameters.AddWithValue("@DataInicial", Format(txtDe.Value, "yyyy-MM-dd"))
            com_SPED.Parameters.AddWithValue("@DataFinal", Format(txtAte.Value, "yyyy-MM-dd"))
            Dim da As New OleDbDataAdapter
            da.SelectCommand = com_SPED
            da.Fill(dsRetencoesNaoPreenchidas, "RetencoesNaoPreenchidas")

            ' An empty result leaves the typed table empty, and the report is still shown.
            For c = 0 To dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows.Count - 1

                Dim dRow As TorreNo.Relatorio.RetencoesNaoPreenchidasRow = dtRetencoesNaoPreenchidas.NewRow

                With dRow
                    .NumeroNFE = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("NumeroNFE").ToString.Trim
                    .CNPJCPFEmitente = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("CNPJCPFEmitente").ToString.Trim
                    .razaosocial = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("razaosocial").ToString.Trim
                    .CodigoProduto = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("CodigoProduto").ToString.Trim
                    .Ativ39ICMS = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("Ativ39ICMS").ToString.Trim
                    ' CDate on an empty or unparsable value throws, which skips the report and
                    ' shows the error message instead; the CDec conversions below behave the same
                    ' way.
                    .DataEmissao = CDate(dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("DataEmissao").ToString.Trim)
                    .Descricao = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("Descricao").ToString.Trim
                    .CFOPItem = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("CFOPItem").ToString.Trim
                    ' This report field is filled from the procedure's Tributacao column.
                    .CSTUsadoCalculo = dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("Tributacao").ToString.Trim

                    .vBCSTRet = CDec(dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("vBCSTRet").ToString.Trim)
                    .vICMSSubstituto = CDec(dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("vICMSSubstituto").ToString.Trim)
                    .vICMSSTRet = CDec(dsRetencoesNaoPreenchidas.Tables("RetencoesNaoPreenchidas").Rows(c).Item("vICMSSTRet").ToString.Trim)

                End With


                dtRetencoesNaoPreenchidas.Rows.Add(dRow)
            Next

            Dim ds1 As New DataSet
            ds1.Tables.Add(dtRetencoesNaoPreenchidas)

            Dim rptRetencoesNaoPreenchidas As New TORROREXFuncoes.rpt_RetencoesNaoPreenchidas
            rptRetencoesNaoPreenchidas.SetDataSource(ds1)
            ' Formula text is a single-quoted Crystal string; an apostrophe in the name is doubled
            ' so it does not end the literal early.
            rptRetencoesNaoPreenchidas.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(CaixaEntradaNome, "'", "''") & " (" & Identificacao & ") '"
            ' The Mid calls take characters 4–5 as the month and 7–10 as the year, which assumes
            ' the pickers display day/month/year text.
            rptRetencoesNaoPreenchidas.DataDefinition.FormulaFields("Filtro").Text = "'Competência: " & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & " até " & Mid(txtAte.Text, 4, 2) & "/" & Mid(txtAte.Text, 7, 4) & "'"
            rptRetencoesNaoPreenchidas.DataDefinition.FormulaFields("Title").Text = "'18 - Analise XMLs Emitidos com as Tags de Retenções de ICMS-ST Não Preenchidas (Entradas)'"

            Dim frmView As New TorreNo.rptViewer
            frmView.rptDocument = rptRetencoesNaoPreenchidas
            ' ShowDialog blocks until the viewer closes.
            frmView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
        End Try

    End Sub


End Class
