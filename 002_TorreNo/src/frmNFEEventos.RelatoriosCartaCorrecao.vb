' Builds printed listings of electronic-invoice events from the rows currently shown in the grid
' dtg, and keeps the form's filter controls and date range in step. Each report method asks for
' confirmation, copies every grid row into a typed report table, wraps it in a DataSet and binds
' it to a Crystal Reports document. It then sets the Title, CaixaEntrada and Competencia formula
' fields and shows the document modally in rptViewer. The Entrada/Saída choice comes from
' cmbTipoDocumento and the period from txtDe. Any exception during building or display is shown in
' an error message box and no report appears.
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    Public Sub RelCartaDeCorrecao()

        ' Only an explicit No cancels; any other answer goes on to build the report.
        If MsgBox("Deseja imprimir a Listagem de Cartas de Correção?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' Competencia and Ano come only from the start date, so month 7 gives "07" and year 987
        ' gives "0987", printed later as "07/0987".
        Dim Competencia As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        Try

            Dim dadosENTRADA As New Relatorio.NFEEventosDataTable
            dadosENTRADA.Namespace = "NFEEventos"

            Dim Item As Relatorio.NFEEventosRow

            ' Every grid row becomes one report row, in grid order; the report sees only what the
            ' grid currently holds.
            For I As Integer = 0 To dtg.Rows.Count - 1

                Item = dadosENTRADA.NewRow

                With Item

                    ' ToString turns a DBNull cell into empty text, but a cell whose Value is
                    ' Nothing throws here and the Catch abandons the whole report.
                    .SER = dtg.Rows(I).Cells("SER").Value.ToString.Trim
                    .NUM_DOC = dtg.Rows(I).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString.Trim
                    .R150_PART_NOME = dtg.Rows(I).Cells("R150_PART_NOME").Value.ToString.Trim.ToUpper
                    .R150_PART_UF = dtg.Rows(I).Cells("R150_PART_UF").Value.ToString.Trim.ToUpper
                    .VL_DOC = dtg.Rows(I).Cells("VL_DOC").Value.ToString.Trim
                    ' Empty cells are skipped, so those fields keep the new row's default value
                    ' instead of receiving empty text.
                    If dtg.Rows(I).Cells("DataApuracao").Value.ToString.Trim.Length > 0 Then .DataHoraApuracao = dtg.Rows(I).Cells("DataApuracao").Value.ToString.Trim

                    If dtg.Rows(I).Cells("DT_DOC").Value.ToString.Trim.Length > 0 Then .DT_DOC = dtg.Rows(I).Cells("DT_DOC").Value.ToString.Trim

                    If dtg.Rows(I).Cells("DataHoraEvento").Value.ToString.Trim.Length > 0 Then .DataHoraEvento = dtg.Rows(I).Cells("DataHoraEvento").Value.ToString.Trim

                    If dtg.Rows(I).Cells("DataHoraConsultaEventoRobo").Value.ToString.Trim.Length > 0 Then .DataHoraConsultaEventoRobo = dtg.Rows(I).Cells("DataHoraConsultaEventoRobo").Value.ToString.Trim
                    .DescricaoEvento = dtg.Rows(I).Cells("DescricaoEvento").Value.ToString.Trim

                    If dtg.Rows(I).Cells("DataEntradaMercadoria").Value.ToString.Trim.Length > 0 Then .RazaoSocialEmitente = dtg.Rows(I).Cells("DataEntradaMercadoria").Value.ToString.Trim

                End With

                dadosENTRADA.Rows.Add(Item)

            Next

            Dim ds As New DataSet
            ds.Tables.Add(dadosENTRADA)

            Dim rptENTRADA As New rpt_NFECartaDeCorrecao

            Dim rptSaida As New TORROREXFuncoes.rpt_NFECartaDeCorrecao_Saidas

            ' Both documents are bound to the same DataSet, although at most one of them is shown
            ' below.
            rptENTRADA.SetDataSource(ds)
            rptSaida.SetDataSource(ds)

            Dim obj As New rptViewer

            ' The combo text is matched by substring; if it contains neither "Entrada" nor
            ' "Saída", no viewer opens, but both documents are still closed and disposed.
            If cmbTipoDocumento.Text.Contains("Entrada") Then

                ' Formula text is wrapped in single quotes so the report reads it as a string
                ' literal. Single quotes inside the names are doubled so they stay in that literal.
                rptENTRADA.DataDefinition.FormulaFields.Item("Title").Text = "'6 - Cartas de Correção ( Entrada ) '"

                rptENTRADA.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & CaixaEntrada.Replace("'", "''") & ") '"

                ' Competencia is also passed as a quoted literal, giving text such as '07/0987'.
                rptENTRADA.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Competencia & "/" & Ano & "'"

                obj.rptDocument = rptENTRADA

                obj.ShowDialog()

            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then

                ' The Saída branch uses the same formula field names as the Entrada one, so both
                ' report layouts must define Title, CaixaEntrada and Competencia.
                rptSaida.DataDefinition.FormulaFields.Item("Title").Text = "'6 - Cartas de Correção ( Saída )'"

                rptSaida.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & CaixaEntrada.Replace("'", "''") & ") '"

                rptSaida.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Competencia & "/" & Ano & "'"

                obj.rptDocument = rptSaida

                obj.ShowDialog()
            End If

            ' Both documents are released after the modal viewer closes, whichever one was
            ' displayed.
            rptENTRADA.Close()
            rptENTRADA.Dispose()
            rptSaida.Close()
            rptSaida.Dispose()


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try


    End Sub
    Public Sub RelManifestacaoVsCancelamento()

        If MsgBox("Deseja imprimir a Listagem de Evento de Manifestação x Cancelamento?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim Competencia As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        Try

            Dim dados As New Relatorio.NFEEventosManifestacaoVsCancelamentoDataTable
            dados.Namespace = "NFEEventosManifestacaoVsCancelamento"

            Dim item As Relatorio.NFEEventosManifestacaoVsCancelamentoRow

            For i As Integer = 0 To dtg.Rows.Count - 1

                item = dados.NewRow

                With item

                    ' Each grid column maps by name to the column of the same meaning in the
                    ' manifestation-versus-cancellation table.
                    .CnpjCpf = dtg.Rows(i).Cells("CnpjCpf").Value.ToString.Trim
                    .RazaoSocial = dtg.Rows(i).Cells("RazaoSocial").Value.ToString.Trim.ToUpper
                    .Serie = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    .NumeroNFE = dtg.Rows(i).Cells("NumeroNFE").Value.ToString.Trim
                    ' CDate parses the cell text and Format rewrites it as day/month/year; an
                    ' empty or unparsable value throws and aborts the report.
                    .DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString), "dd/MM/yyyy")
                    ' CDbl converts the text using the current culture, and empty text throws,
                    ' which is caught below.
                    .ValorTotal = CDbl(dtg.Rows(i).Cells("ValorTotal").Value.ToString.Trim)
                    .DataHoraEnvioCancelamento = dtg.Rows(i).Cells("DataHoraEnvioCancelamento").Value.ToString.Trim
                    .JustificativaCancelamento = dtg.Rows(i).Cells("JustificativaCancelamento").Value.ToString.Trim
                    .DataHoraEnvioManifestacao = dtg.Rows(i).Cells("DataHoraEnvioManifestacao").Value.ToString.Trim
                    .TipoEventoManifestacao = dtg.Rows(i).Cells("TipoEventoManifestacao").Value.ToString.Trim
                    .DescricaoEventoManifestacao = dtg.Rows(i).Cells("DescricaoEventoManifestacao").Value.ToString.Trim

                End With

                dados.Rows.Add(item)

            Next

            Dim ds As New DataSet
            ds.Tables.Add(dados)

            Dim rpt As New rpt_NFEEventosManifestacaoVsCancelamento
            rpt.SetDataSource(ds)

            ' Any combo text without "Entrada" is labelled Saída here, so this report is always
            ' produced, unlike the correction-letter listing.
            rpt.DataDefinition.FormulaFields.Item("Title").Text = "'13 - Manifestação x Cancelamento (" + If(Me.cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") + ") '"
            rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & CaixaEntrada.Replace("'", "''") & ") '"
            rpt.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Competencia & "/" & Ano & "'"

            ' With no rows, the SubMensagem formula prints a notice, so the report is still shown
            ' rather than blank.
            If dados.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim obj As New rptViewer
            obj.rptDocument = rpt
            obj.ShowDialog()
            ' The viewer is disposed only after ShowDialog returns, and only then is the report
            ' document closed.
            obj.Dispose()
            rpt.Close()
            rpt.Dispose()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try


    End Sub
    Public Sub RelInsucessoEntrega()

        If MsgBox("Deseja imprimir a Listagem de Eventos de Insucesso da Entrega na NF-e?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim Competencia As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        Try

            ' The NFEEventos table is reused here, so delivery-failure data goes into columns
            ' named for other content.
            Dim dados As New Relatorio.NFEEventosDataTable
            dados.Namespace = "NFEEventos"

            Dim item As Relatorio.NFEEventosRow

            For i As Integer = 0 To dtg.Rows.Count - 1

                item = dados.NewRow

                With item
                    .SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim
                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                    .R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim.ToUpper
                    .R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString.Trim.ToUpper
                    .VL_DOC = dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim
                    ' These dates are assigned without the emptiness check used in the
                    ' correction-letter listing, so empty cells store empty text.
                    .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    .DataHoraApuracao = dtg.Rows(i).Cells("DataApuracao").Value.ToString.Trim
                    .DataHoraEvento = dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim
                    ' The attempt time is stored in DataHoraConsultaEventoRobo only when the cell
                    ' is not empty.
                    If dtg.Rows(i).Cells("DataHoraTentativaEntrega").Value.ToString.Trim.Length > 0 Then .DataHoraConsultaEventoRobo = dtg.Rows(i).Cells("DataHoraTentativaEntrega").Value.ToString.Trim
                    ' ProtocoloEvento, MotivoInsucesso and JustificativaMotivo are stored in the
                    ' Validada, COD_SIT and Justificativa columns.
                    .Validada = dtg.Rows(i).Cells("ProtocoloEvento").Value.ToString.Trim
                    .COD_SIT = dtg.Rows(i).Cells("MotivoInsucesso").Value.ToString.Trim
                    .Justificativa = dtg.Rows(i).Cells("JustificativaMotivo").Value.ToString.Trim
                    ' The event code and description are joined as "code - description"; if both
                    ' cells are empty the text is just " - ".
                    .DescricaoEvento = dtg.Rows(i).Cells("CodigoEvento").Value.ToString.Trim + " - " + dtg.Rows(i).Cells("DescricaoEvento").Value.ToString.Trim
                End With

                dados.Rows.Add(item)

            Next

            Dim ds As New DataSet
            ds.Tables.Add(dados)

            Dim rpt As New rpt_NFEEventosInsucessoEntregaNFe
            rpt.SetDataSource(ds)

            ' The Entrada or Saída suffix follows the same substring test as the manifestation
            ' report, defaulting to Saída.
            rpt.DataDefinition.FormulaFields.Item("Title").Text = "'14 - Listagem de Eventos de Insucesso da Entrega na NF-e (" + If(Me.cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") + ") '"
            rpt.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & CaixaEntrada.Replace("'", "''") & ") '"
            rpt.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Competencia & "/" & Ano & "'"

            Dim obj As New rptViewer
            obj.rptDocument = rpt
            obj.ShowDialog()
            obj.Dispose()
            rpt.Close()
            rpt.Dispose()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try


    End Sub
    ''' <summary>
    ''' With Entrada true, the manifestation-awareness option is disabled and its three sub-choices
    ''' and the rectification option are unchecked. The delivery-failure button is enabled only in
    ''' this case.
    ''' </summary>
    Public Sub Bloqueiafiltro(ByVal Entrada As Boolean)
        If Entrada Then

            optXMLCienciaManifestacao.Enabled = False
            Me.btnXMLCienciaManifestacaoNaoValidadas.Checked = False
            Me.btnXMLCienciaManifestacaoTodos.Checked = False
            Me.btnXMLCienciaManifestacaoValidadas.Checked = False
            optRetificacaoEventos.Checked = False
            btnEventoInsucessoEntregaNFe.Enabled = True

        Else

            ' The False branch re-enables the two options without changing their checked state,
            ' and disables the delivery-failure button.
            optXMLCienciaManifestacao.Enabled = True
            optRetificacaoEventos.Enabled = True
            btnEventoInsucessoEntregaNFe.Enabled = False

        End If

    End Sub

    Private Sub txtDe_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtDe.ValueChanged
        ' Changing the start date always resets the end date to the same value, so the end date
        ' must be set after the start date.
        txtAte.Value = txtDe.Value
    End Sub
End Class
