' Builds two Crystal Reports for form frm08 and shows each in a modal TorreNo.rptViewer dialog.
' The first handler copies every row of DataGridView1 into a new typed RelNFe table. It can then
' append rows fetched by MontaSelect_Incluir_Todos_Mod_Rel_NFe_Validadas for the month of txtDe,
' and it sets the title, inbox and filter formula fields from the form's option buttons and menu
' checks. The second routine, started by btnNFCInutilizadas, runs the stored procedure
' PrRFDDivergNFC over ConnectionStringSPED for a single month and maps its rows into a DTE113
' table for rpt_Diverge_NFCInut. Both read the shared form state Identificacao, CaixaEntradaNome,
' txtDe and txtAte.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports System.Xml.XPath
Imports System.ComponentModel.Design
Imports TORROREXFuncoes
Imports System.String
Imports Microsoft.VisualBasic
Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks and the Yes/No prompt run before any table is built, so an empty grid, the
    ''' "Extração Geral" mode or a No answer leaves without touching the report objects.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Dim myRow As TorreNo.Relatorio.RelNFeRow
        Dim Msg As String
        Dim Resp As Integer
        Dim RelNFeDT As TorreNo.Relatorio.RelNFeDataTable
        Dim i As Integer

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Relacionados para a Impressão", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If mnuExtracaoGeral.Checked Then
            MsgBox("Impressão Não é Valida Para a Opção 'Extração Geral'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Msg = "Deseja imprimir a relação das CTe(s) de Entrada validadas?"

        Resp = MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
        If Resp = MsgBoxResult.No Then Exit Sub

        ' A new table is created on each click, so the report holds only the rows gathered during
        ' this call: grid rows first, then any appended rows.
        RelNFeDT = New TorreNo.Relatorio.RelNFeDataTable
        RelNFeDT.Namespace = "RelNFe"
        'Insere os Registros do GRID no DataTable para Imprimir no Relatório
        For i = 0 To DataGridView1.Rows.Count - 1
            myRow = RelNFeDT.NewRow
            myRow.ModeloDocumento = DataGridView1.Rows(i).Cells("Modelo").Value.ToString
            myRow.Serie = DataGridView1.Rows(i).Cells("Serie").Value.ToString
            myRow.Numero = DataGridView1.Rows(i).Cells("Numero").Value.ToString
            ' DataEmissao is taken from the DataHoraRecibo cell, parsed by CDate under the current
            ' culture and rewritten with a day-first pattern including seconds.
            myRow.DataEmissao = Format(CDate(DataGridView1.Rows(i).Cells("DataHoraRecibo").Value.ToString), "dd/MM/yyyy HH:mm:ss")
            myRow.CnpjCpf = DataGridView1.Rows(i).Cells("CnpjCpf").Value.ToString
            ' Mid(..., 1, 25) keeps at most the first 25 characters, so a 40-character name is cut
            ' to 25 upper-case characters and a shorter one is kept whole.
            myRow.RazaoSocial = Mid(DataGridView1.Rows(i).Cells("RazaoSocial").Value.ToString, 1, 25).ToUpper
            myRow.ValorTotal = CDec(DataGridView1.Rows(i).Cells("ValorTotal").Value.ToString)
            myRow.NumeroNFe = DataGridView1.Rows(i).Cells("NumeroNFE").Value.ToString
            myRow.ChaveAcessoNFe = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString
            myRow.SeqRecepcao = DataGridView1.Rows(i).Cells("SeqRecepcao").Value.ToString
            ' Only the first three characters are kept, so "Produção" becomes "PRO".
            myRow.AmbienteSubmetido = Mid(DataGridView1.Rows(i).Cells("AmbienteSubmetido").Value.ToString, 1, 3).ToUpper
            myRow.CodigoResposta = DataGridView1.Rows(i).Cells("CodigoResposta").Value.ToString
            myRow.MensagemResposta = DataGridView1.Rows(i).Cells("MensagemResposta").Value.ToString.ToLower
            myRow.DataHoraRecibo = DataGridView1.Rows(i).Cells("DataHoraRecibo").Value.ToString
            myRow.ProtocoloSefaz = DataGridView1.Rows(i).Cells("ProtocoloSefaz").Value.ToString

            myRow.CNPJCPFEmitente = DataGridView1.Rows(i).Cells("CNPJCPFEmitente").Value.ToString
            myRow.RazaoSocialEmitente = Mid(DataGridView1.Rows(i).Cells("RazaoSocialEmitente").Value.ToString, 1, 25).ToUpper
            ' When the grid has a CodigoResposta column, the response code and message are copied
            ' a second time into the event code and description fields.
            If DataGridView1.Columns.Contains("CodigoResposta") Then 'Para os RAES de Exportação
                myRow.CodigoDoEvento = DataGridView1.Rows(i).Cells("CodigoResposta").Value.ToString
                myRow.DescricaoEvento = DataGridView1.Rows(i).Cells("MensagemResposta").Value.ToString
            End If
            ' A blank apuração date leaves DataHoraConsultaNFe unset instead of formatting an
            ' empty value.
            If DataGridView1.Rows(i).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim.Length <> 0 Then
                myRow.DataHoraConsultaNFe = Format(DataGridView1.Rows(i).Cells("DataEntradaSaidaApuracao").Value, "dd/MM/yyyy")
            End If
            If DataGridView1.Columns.Contains("StatusConsultaNFE") Then 'Para os RAES de Exportação
                myRow.StatusConsultaNFe = DataGridView1.Rows(i).Cells("StatusConsultaNFE").Value.ToString
            End If
            RelNFeDT.Rows.Add(myRow)
        Next i
        ' The extra rows are for the year and month of txtDe.Value. They also fill UF, Email and
        ' ReciboSefaz, which the grid loop never sets.
        If ChkIncluirTodosMod_NFe_Entr_Val.Checked Then
            Dim ds As New DataSet
            ' The called method fills ds, and only its first table is read below.
            Call MontaSelect_Incluir_Todos_Mod_Rel_NFe_Validadas(ds, Me.txtDe.Value.Year, Me.txtDe.Value.Month, Identificacao)
            For i = 0 To ds.Tables(0).Rows.Count - 1
                myRow = RelNFeDT.NewRow
                myRow.Serie = ds.Tables(0).Rows(i)("Serie").ToString
                myRow.Numero = ds.Tables(0).Rows(i)("Numero").ToString

                myRow.DataEmissao = Format(CDate(ds.Tables(0).Rows(i)("DataEmissao").ToString), "dd/MM/yyyy HH:mm:ss")
                myRow.CnpjCpf = ds.Tables(0).Rows(i)("CnpjCpf").ToString
                myRow.RazaoSocial = Mid(ds.Tables(0).Rows(i)("RazaoSocial").ToString, 1, 25).ToUpper
                myRow.ValorTotal = CDec(ds.Tables(0).Rows(i)("ValorTotal").ToString)
                myRow.NumeroNFe = ds.Tables(0).Rows(i)("NumeroNFE").ToString
                myRow.ChaveAcessoNFe = ds.Tables(0).Rows(i)("ChaveAcessoNFE").ToString
                myRow.SeqRecepcao = ds.Tables(0).Rows(i)("SeqRecepcao").ToString
                myRow.AmbienteSubmetido = Mid(ds.Tables(0).Rows(i)("AmbienteSubmetido").ToString, 1, 3).ToUpper
                myRow.UF = ds.Tables(0).Rows(i)("UF").ToString
                myRow.Email = ds.Tables(0).Rows(i)("Email").ToString.ToLower

                myRow.CodigoResposta = ds.Tables(0).Rows(i)("CodigoResposta").ToString
                myRow.MensagemResposta = ds.Tables(0).Rows(i)("MensagemResposta").ToString.ToLower
                myRow.ReciboSefaz = ds.Tables(0).Rows(i)("ReciboSefaz").ToString
                myRow.DataHoraRecibo = ds.Tables(0).Rows(i)("DataHoraRecibo").ToString
                myRow.ProtocoloSefaz = ds.Tables(0).Rows(i)("ProtocoloSefaz").ToString
                myRow.CNPJCPFEmitente = ds.Tables(0).Rows(i)("CNPJCPFEmitente").ToString
                myRow.RazaoSocialEmitente = Mid(ds.Tables(0).Rows(i)("RazaoSocialEmitente").ToString, 1, 25).ToUpper

                myRow.StatusConsultaNFe = ds.Tables(0).Rows(i)("StatusConsultaNFe").ToString
                If ds.Tables(0).Rows(i)("DataEntradaSaidaApuracao").ToString.Trim.Length <> 0 Then
                    myRow.DataHoraConsultaNFe = Format(CDate(ds.Tables(0).Rows(i)("DataEntradaSaidaApuracao").ToString), "dd/MM/yyyy")
                End If
                myRow.ModeloDocumento = ds.Tables(0).Rows(i)("ModeloDocumento").ToString

                RelNFeDT.Rows.Add(myRow)
            Next i
        End If
        'Chama o Relatório para preecnche-lo com o DataTable
        Try
            Dim RelNFeDS As New DataSet
            RelNFeDS.Tables.Add(RelNFeDT)
            Dim rptNFe As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim RelCtesEntradas_Completo As New rptNFe_Entr_Val
            Dim RelCtesEntradas_Simplif As New rptNFe_Entr_Val_Simpl
            Dim TituloRel As String

            TituloRel = "8 - Relação das NFEs/CTEs de Entrada Validadas (Completa)"

            ' The simplified layout is the report that receives the data and is displayed, so the
            ' title assigned just above is replaced.
            rptNFe = RelCtesEntradas_Simplif
            TituloRel = "8 - Relação das NFEs+CTEs de Entrada Validadas (Simples)"

            ' The final title depends on the option button. For example, cmbModelo text "NFe" with
            ' optFiltroNFENaoValidadas checked gives "8 - Relação das NFe de Entrada Não Validadas
            ' (Simples)".
            If optFiltroNFEValidadas.Checked Then
                TituloRel = "8 - Relação das " & cmbModelo.Text & " de Entrada Validadas (Simples)"
            ElseIf optFiltroNFENaoValidadas.Checked Then
                TituloRel = "8 - Relação das " & cmbModelo.Text & " de Entrada Não Validadas (Simples)"
            Else
                TituloRel = "8 - Relação das " & cmbModelo.Text & " de Entrada Validadas e Não Validadas (Simples)"
            End If

            ' The data source is set before the formula fields, and the dataset wraps the typed
            ' table built above.
            rptNFe.SetDataSource(RelNFeDS)

            ' The labels are joined with " / ". For example, mnuStatus4 and mnuStatusE checked
            ' give "Processadas / Canceladas". With none checked the filter line ends in "()".
            Dim Status As String = ""
            If mnuStatus4.Checked Then Status = "Processadas"
            If mnuStatusW.Checked Then
                If Status.Trim.Length <> 0 Then Status = Status & " / "
                Status = Status & "Imp Portal Sefaz"
            End If
            If mnuStatus7.Checked Or mnuStatusE.Checked Then
                If Status.Trim.Length <> 0 Then Status = Status & " / "
                Status = Status & "Canceladas"
            End If

            ' Crystal formula text must be a string literal, so each value is wrapped in single
            ' quotes.
            rptNFe.DataDefinition.FormulaFields("Title").Text = "'" & TituloRel & "'"
            ' Doubling each single quote in CaixaEntradaNome keeps an apostrophe in the name from
            ' closing the formula literal early.
            rptNFe.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & Me.Identificacao & " ) - " & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") & "'"
            rptNFe.DataDefinition.FormulaFields("Filtro").Text = "'Entrada Assumida Apuração: " & txtDe.Text & " até " & txtAte.Text & " - (" & Status & ")" & "'"
            ' The validation date range is printed in both cases. The checkbox only changes the
            ' prefix that says whether the range was applied.
            If chkAplicarFiltroDataValidados.Checked Then
                rptNFe.DataDefinition.FormulaFields("Filtro2").Text = "'Validadas Entre " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            Else
                rptNFe.DataDefinition.FormulaFields("Filtro2").Text = "'(Sem Período Específico de Validação) - " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            End If
            Dim oRelNFE As New TorreNo.rptViewer
            oRelNFE.rptDocument = rptNFe
            ' ShowDialog blocks until the viewer closes. Any exception from building or showing
            ' the report is reduced to a message box.
            oRelNFE.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads month and year by position from dd/MM/yyyy text: characters 4–5 are the month and 7–10
    ''' the year. The report is refused unless both match between txtDe and txtAte, so it always
    ''' covers one competência.
    ''' </summary>
    Public Sub RelNotasInutilizadasNFC()
        'Relatório com as Notas NFC-e do Contribuinte divergentes entre o Monitor x EFD

        Dim DtFinal As String

        If MsgBox("Deseja imprimir a Listagem de Notas Inutilizadas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Mid(txtDe.Text, 4, 2) <> Mid(txtAte.Text, 4, 2) Or _
           Mid(txtDe.Text, 7, 4) <> Mid(txtAte.Text, 7, 4) Then
            MsgBox("Selecione um intervalo de datas dentro do mesmo mês e mesmo ano para gerar o relatório.")
            Exit Sub
        End If

        Dim DtInicio As String = txtDe.Text
        DtFinal = txtAte.Text

        ' The connection is never opened here, because OleDbDataAdapter.Fill opens a closed
        ' connection itself and closes it again afterwards.
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = ConnectionStringSPED
        cmd.Connection = cn

        Dim myRow As TorreNo.Relatorio.DTE113Row
        Dim Dte113DT As TorreNo.Relatorio.DTE113DataTable

        Try
            Dte113DT = New TorreNo.Relatorio.DTE113DataTable
            Dte113DT.Namespace = "DTE113"

            Dim ds As New DataSet
            Dim strSQL As String = ""

            ' Only CaixaEntrada travels as a parameter. OleDb binds "?" placeholders by position,
            ' so the name given to AddWithValue is not matched. Year and month are written into
            ' the text as numbers, e.g. Val("03") gives 3, and the two dates go through
            ' Funcoes.SQLDate.
            strSQL = "EXEC PrRFDDivergNFC "
            strSQL = strSQL & " @TipoRelatorio = '6',"
            strSQL = strSQL & " @CaixaEntrada = ?,"
            cmd.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
            strSQL = strSQL & " @Ano = " & Val(Mid(txtDe.Text, 7, 4)) & ","
            strSQL = strSQL & " @Mes = " & Val(Mid(txtDe.Text, 4, 2)) & ","
            strSQL = strSQL & " @DataInicio = " & Funcoes.SQLDate(txtDe.Text, "S", "date") & ","
            strSQL = strSQL & " @DataFinal = " & Funcoes.SQLDate(txtAte.Text, "S", "date")

            cmd.CommandText = strSQL

            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            ' The result set is stored under the name "DTE113", which the loop below looks up.
            da.Fill(ds, "DTE113")

            Dim i As Integer
            For i = 0 To ds.Tables("DTE113").Rows.Count - 1

                myRow = Dte113DT.NewRow()
                With myRow
                    ' SER, DT_DOC and DataInutilizacaoNFE are copied only when the procedure
                    ' returns those columns. DT_DOC is also skipped when its text is not a valid
                    ' date.
                    If ds.Tables("DTE113").Columns.Contains("SER") Then .SER = ds.Tables("DTE113").Rows(i)("SER").ToString.Trim
                    If ds.Tables("DTE113").Columns.Contains("DT_DOC") Then
                        If IsDate(ds.Tables("DTE113").Rows(i)("DT_DOC").ToString.Trim) Then
                            .DT_DOC = ds.Tables("DTE113").Rows(i)("DT_DOC").ToString.Trim
                        End If
                    End If
                    If ds.Tables("DTE113").Columns.Contains("DataInutilizacaoNFE") Then .DataInutilizacaoNFE = ds.Tables("DTE113").Rows(i)("DataInutilizacaoNFE").ToString.Trim
                    .NUM_DOC = ds.Tables("DTE113").Rows(i)("NUM_DOC").ToString.Trim
                    ' COD_SIT receives the text of the Situacao column, while Ativ39ICMS gets the
                    ' numeric value of COD_SIT. For example, Val("02") gives 2, and non-numeric
                    ' text gives 0.
                    .COD_SIT = ds.Tables("DTE113").Rows(i)("Situacao").ToString.Trim
                    .Ativ39ICMS = Val(ds.Tables("DTE113").Rows(i)("COD_SIT").ToString.Trim)
                End With

                Dte113DT.Rows.Add(myRow)
            Next

            Dim Dte113DS As New DataSet
            Dte113DS.Tables.Add(Dte113DT)

            Dim rptNFCInut As New rpt_Diverge_NFCInut
            rptNFCInut.SetDataSource(Dte113DS)


            ' The apostrophe doubling here serves the same purpose as in the first report, because
            ' the inbox name sits inside a quoted formula literal.
            rptNFCInut.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") & " (" & Identificacao & ") '"
            ' Competencia is printed as MM/yyyy taken from txtDe. This is valid for the whole
            ' report because of the same-month check above.
            rptNFCInut.DataDefinition.FormulaFields("Competencia").Text = "'" & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & "'"
            rptNFCInut.DataDefinition.FormulaFields("Title").Text = "'16 - Listagem das NFC-e Inutilizadas'"

            Dim oRelNFCInut As New TorreNo.rptViewer
            oRelNFCInut.rptDocument = rptNFCInut
            oRelNFCInut.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
    ''' <summary>
    ''' The button only delegates, so RelNotasInutilizadasNFC can also be called from elsewhere and
    ''' keeps its own confirmation and month checks.
    ''' </summary>
    Private Sub btnNFCInutilizadas_Click(sender As Object, e As EventArgs) Handles btnNFCInutilizadas.Click
        RelNotasInutilizadasNFC()
    End Sub
End Class
