' Builds the Simples Nacional credit report for entries by copying each row of the form's grid dtg
' into a typed DTE113 table, placing it in a DataSet and binding it to one of two Crystal Reports
' layouts chosen by UF. Data flows one way: grid, then table, then report, then a modal rptViewer.
' The grid must already be filled, and UF, CaixaEntrada, NomeCaixaEntrada and dtpCompetencia must
' be set before the call. Any exception along the way is shown in a message box instead of being
' raised.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form



    Sub RelCreditoSimplesNacional()
        Dim Titulo As String = "6 - Relatório de Crédito Simples Nacional (Entrada) - SPED"

        Try

            Dim c_DTE As New Relatorio.DTE113DataTable
            Dim r_DTE As Relatorio.DTE113Row

            c_DTE.Namespace = "DTE113"
            ' With zero grid rows the loop is skipped, the table stays empty and the report still
            ' opens with the empty-data message set further down.
            For i = 0 To dtg.Rows.Count - 1
                r_DTE = c_DTE.NewRow


                ' The order key is NUM_DOC, then 20 spaces, then COD_PART. For example, document
                ' "123" and participant "P01" give "123" followed by 20 spaces and then "P01".
                r_DTE.NumeroOrdem = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(i).Cells("COD_PART").Value.ToString
                ' CDate on the cell text throws for a blank or non-date value, and the Catch then
                ' abandons the whole report.
                r_DTE.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                r_DTE.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
                r_DTE.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
                r_DTE.NOM_PART = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
                r_DTE.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
                r_DTE.DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
                r_DTE.CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString

                ' Optional columns are checked with Columns.Contains first, while the others are
                ' read directly, so a missing required column throws.
                If dtg.Columns.Contains("XML_CFOPItem") Then
                    r_DTE.COD_SIT = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString
                End If

                r_DTE.AliquotaSN = dtg.Rows(i).Cells("AliquotaSN").Value.ToString
                r_DTE.CreditoSN = dtg.Rows(i).Cells("CreditoSN").Value.ToString
                r_DTE.DiferencaSN = dtg.Rows(i).Cells("DiferencaSN").Value.ToString
                ' Blank cells leave this field unassigned instead of writing an empty string into
                ' it.
                If dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString <> "" Then
                    r_DTE.VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString
                End If

                If dtg.Columns.Contains("AliqCredICMSSimplesNac_XML") Then
                    If dtg.Rows(i).Cells("AliqCredICMSSimplesNac_XML").Value.ToString <> "" Then
                        r_DTE.ALIQ_ST = dtg.Rows(i).Cells("AliqCredICMSSimplesNac_XML").Value.ToString
                    End If
                End If
                r_DTE.SER = dtg.Rows(i).Cells("RegimeTributario").Value.ToString
                If dtg.Columns.Contains("E113") Then
                    r_DTE.E113 = dtg.Rows(i).Cells("E113").Value.ToString
                    ' VL_Diferenca is filled only when the E113 flag is exactly "S". CFOP_ITEM
                    ' still gets OrigemTela whenever the E113 column exists.
                    If dtg.Rows(i).Cells("E113").Value.ToString = "S" Then
                        r_DTE.VL_Diferenca = dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString
                    End If

                    r_DTE.CFOP_ITEM = dtg.Rows(i).Cells("OrigemTela").Value.ToString


                End If
                If dtg.Columns.Contains("ValorICMSSimplesNac_XML") Then
                    If dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString <> "" Then
                        r_DTE.VL_OPR = dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString
                    End If
                End If
                If dtg.Columns.Contains("C170_VL_BC_ICMS") Then
                    r_DTE.VL_BC_ICMS_Calc = dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString
                End If
                r_DTE.VL_ICMS = dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString


                If dtg.Columns.Contains("ProdutoInsumoConsumoCreditoICMS") Then
                    r_DTE.ConvenioProtocolo = dtg.Rows(i).Cells("ProdutoInsumoConsumoCreditoICMS").Value.ToString

                End If

                ' OrigemTela "13" routes C170_VL_ICMS into VL_ICMS_Estorno, and "14" routes
                ' ValorCredICMSSimplesNac into VL_Creditar. Any other value fills neither field.
                If dtg.Rows(i).Cells("OrigemTela").Value.ToString = "13" Then
                    r_DTE.VL_ICMS_Estorno = dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString
                ElseIf dtg.Rows(i).Cells("OrigemTela").Value.ToString = "14" Then
                    r_DTE.VL_Creditar = dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString
                End If
                r_DTE.DiferencaTotal = dtg.Rows(i).Cells("Diferenca").Value.ToString
                If dtg.Columns.Contains("AliqCredICMSSimplesNac") Then
                    r_DTE.ICMSAliqFinalOpeIntVar = dtg.Rows(i).Cells("AliqCredICMSSimplesNac").Value.ToString

                End If


                c_DTE.Rows.Add(r_DTE)
            Next

            Dim ds As New DataSet
            ds.Tables.Add(c_DTE)

            Dim rptOBJ As New ReportClass
            Dim rpt As New rpt_Diverge_CreditoSimplesNacional_Entrada
            Dim rpt_RJ As New rpt_Diverge_CreditoSimplesNacional_Entrada_RJ
            ' Both report objects are created, but only the one matching UF is used. "RJ" also
            ' changes the ColumnTitle text below from E113 to C197.
            If UF = "RJ" Then
                rptOBJ = rpt_RJ
            Else
                rptOBJ = rpt
            End If

            rptOBJ.SetDataSource(ds)

            ' Formula text must be a quoted Crystal string literal, so single quotes are stripped
            ' from the name to keep the literal closed.
            rptOBJ.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' The month is padded to two digits, so March 2024 gives '03/2024'.
            rptOBJ.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            rptOBJ.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
            If UF = "RJ" Then
                rptOBJ.DataDefinition.FormulaFields("ColumnTitle").Text = "'Total C197 (Origem tela 13)'"
            Else
                rptOBJ.DataDefinition.FormulaFields("ColumnTitle").Text = "'Total E113 (Origem tela 13)'"
            End If
            ' An empty table only adds a message; the report is still shown.
            If c_DTE.Rows.Count = 0 Then
                rptOBJ.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            End If
            Dim v As New rptViewer
            v.rptDocument = rptOBJ
            ' ShowDialog blocks until the viewer is closed.
            v.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try


    End Sub

End Class
