' Prints listings of NF-e events from whatever rows the dtg grid currently shows, using Crystal
' Reports. Each method asks for confirmation and copies every grid row into a typed
' NFEEventosDataTable inside a new DataSet. It then binds that DataSet to a report and fills the
' report's formula fields from form state: the txtDe/txtAte dates, the cmbTipoDocumento text, the
' filter buttons and checkboxes, and CaixaEntradaNome/CaixaEntrada. Finally it shows the report
' modally in an rptViewer and disposes everything. Any exception raised after confirmation is
' caught and shown in a message box instead of being propagated, including a grid column name that
' does not match the ones read here.
Imports TorreNo.Relatorio
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes

Partial Public Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds two report layouts, rpt_NFEEventos and the definitive-manifestation one, from the
    ''' same DataSet. It fills both with identical header formulas and shows only one of them. That
    ''' choice depends on whether any definitive-manifestation button is checked. Unlike the
    ''' rectification listing, the validation markers also react to the grid's own Validado values.
    ''' </summary>
    Public Sub RelManifestacoesDefinitiva(ByVal Title As String)

        ' Answering No returns before any table or report object is created, so nothing needs
        ' disposing on that path.
        If MsgBox("Deseja imprimir a " & Title & "?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then

            Exit Sub

        End If

        ' The competence always comes from the start date only; for example, month 3 formats as
        ' "03" and the year is padded to four digits.
        Dim Mes As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        ' These become True when at least one grid row reads "Sim" or "Não" in Validado. Later
        ' they tick the validation markers even when the matching filter button is unchecked.
        Dim Validadas As Boolean = False
        Dim NaoValidadas As Boolean = False

        Try

            Dim dtLancamentos As New NFEEventosDataTable

            dtLancamentos.Namespace = "NFEEventos"

            ' One typed row is added per grid row, in grid order. An empty grid leaves the table
            ' empty, and that is what later triggers the SubMensagem text.
            For i As Integer = 0 To dtg.Rows.Count - 1

                Dim linha As NFEEventosRow
                linha = dtLancamentos.NewRow

                With linha

                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                    .DescricaoEvento = dtg.Rows(i).Cells("Codigo_DescricaoEvento").Value.ToString.Trim

                    .R150_PART_NOME = dtg.Rows(i).Cells("Participante").Value.ToString.Trim.ToUpper
                    .R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString.Trim.ToUpper

                    .VL_DOC = dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim

                    ' A blank cell leaves DT_DOC at its column default instead of assigning an
                    ' empty string.
                    If dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim.Length > 0 Then
                        .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    End If

                    ' The event date, apuração date, user and SER are filled only in rectification
                    ' or definitive-manifestation modes. In any other mode those fields stay
                    ' unset.
                    If optRetificacaoEventos.Checked Or
                        btnXMLManifestacaoDefinitivaConfirmacao.Checked Or
                        btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or
                        btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or
                        btnXMLManifestacaoDefinitivaTodos.Checked _
                        Then

                        .DataHoraEvento = dtg.Rows(i).Cells("DataEvento").Value.ToString.Trim

                        If dtg.Rows(i).Cells("Data Apuracao").Value.ToString.Trim.Length > 0 Then
                            .DataHoraApuracao = dtg.Rows(i).Cells("Data Apuracao").Value.ToString.Trim
                        End If

                        .UsuarioDaManifestacao = dtg.Rows(i).Cells("Usuario").Value.ToString.Trim

                        ' This is an exact comparison that includes the trailing space: any other
                        ' combo text gives "E". The report titles test Contains("Entrada")
                        ' instead, so the two checks can disagree for other combo texts.
                        If cmbTipoDocumento.Text = "55-NFe (Saída) " Then
                            .SER = "S"
                        Else
                            .SER = "E"
                        End If
                    End If

                    ' Justification and days-after-emission exist only for definitive
                    ' manifestations. Rectification mode alone leaves them unset.
                    If btnXMLManifestacaoDefinitivaConfirmacao.Checked Or
                        btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or
                        btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or
                        btnXMLManifestacaoDefinitivaTodos.Checked _
                        Then

                        .Justificativa = dtg.Rows(i).Cells("Justificativa").Value.ToString.Trim
                        .DiasDoEventoPosEmissao = dtg.Rows(i).Cells("DiasDoEventoPosEmissao").Value.ToString.Trim
                    End If

                    ' The trimmed text is compared exactly, so any value other than "Sim" or "Não"
                    ' sets neither flag.
                    If dtg.Rows(i).Cells("Validado").Value.ToString.Trim = "Sim" Then
                        Validadas = True
                    End If

                    If dtg.Rows(i).Cells("Validado").Value.ToString.Trim = "Não" Then
                        NaoValidadas = True
                    End If

                    If btnXMLManifestacaoDefinitivaConfirmacao.Checked Then

                        If dtg.Rows(i).Cells("Data Apuracao").Value.ToString.Trim.Length > 0 Then
                            .DataHoraApuracao = dtg.Rows(i).Cells("Data Apuracao").Value.ToString.Trim
                        End If

                    End If

                    ' Validada receives the raw trimmed Validado text for every row, whatever mode
                    ' is active.
                    .Validada = dtg.Rows(i).Cells("Validado").Value.ToString.Trim

                End With

                dtLancamentos.Rows.Add(linha)

            Next

            Dim ds As New DataSet

            ds.Tables.Add(dtLancamentos)

            ' Both layouts are created and bound even though only one is displayed. Both are
            ' closed and disposed once the viewer returns.
            Dim rptNFEEventos As New rpt_NFEEventos
            Dim rptNFEEventosComManifestacaoDefinitiva As New rpt_NFEEventosComManifestacaoDefinitiva

            rptNFEEventos.SetDataSource(ds)
            rptNFEEventosComManifestacaoDefinitiva.SetDataSource(ds)

            ' Crystal formula text must be a string literal, so the value is wrapped in single
            ' quotes and inner quotes are doubled. For example, a title containing d'x becomes
            ' 'd''x (Entrada) ' when the combo text contains "Entrada", and "Saída" is used
            ' otherwise.
            rptNFEEventos.DataDefinition.FormulaFields("Title").Text = "'" & Microsoft.VisualBasic.Replace(Title, "'", "''") & " (" &
            IIf(cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") &
            ") " & "'"
            rptNFEEventos.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") &
                " (" & CaixaEntrada & ") '"
            ' The result has the form 'MM/YYYY', taken from the start date alone.
            rptNFEEventos.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' The date pickers' display text is inserted as-is into the quoted literal, without
            ' quote doubling.
            rptNFEEventos.DataDefinition.FormulaFields("DeAte").Text = "'Período ( Data Apuração ): de " & txtDe.Text &
                                                                        " até " & txtAte.Text & "'"

            ' Each active filter appends "Name, " to this prefix. The text reaches the report only
            ' when no rows were copied.
            Dim msg As String = "Não houveram ocorrências de "

            ' Retificação is always listed, so msg always ends in ", " and is long enough for the
            ' trim below.
            msg &= "Retificação, "

            rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("Title").Text = "'" & Microsoft.VisualBasic.Replace(Title, "'", "''") & " (" &
            IIf(cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") &
            ") " & "'"
            rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") &
                " (" & CaixaEntrada & ") '"
            rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' For this layout the period label follows the document type: apuração for Entrada,
            ' emissão otherwise.
            rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("DeAte").Text = "'Período ( " &
                    IIf(cmbTipoDocumento.Text.Contains("Entrada"), "Data Apuração", "Data Emissão") & " ): de " & txtDe.Text &
                                                                        " até " & txtAte.Text & "'"

            ' Each active filter sets its marker formula to 'X' on both layouts so the header
            ' shows which filters applied. Formulas left untouched keep whatever the report design
            ' defines.
            If btnXMLManifestacaoDefinitivaConfirmacao.Checked Then
                msg &= "Confirmação, "

                rptNFEEventos.DataDefinition.FormulaFields("v").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("v").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaDesconhecimento.Checked Then
                msg &= "Desconhecimento, "

                rptNFEEventos.DataDefinition.FormulaFields("i").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("i").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Then
                msg &= "Não Realizada, "

                rptNFEEventos.DataDefinition.FormulaFields("d").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("d").Text = "'X'"

            End If

            ' The marker is ticked either by the button or by any grid row marked "Não", as
            ' collected in the loop.
            If btnXMLCienciaManifestacaoNaoValidadas.Checked Or NaoValidadas Then
                msg &= "Não Validadas, "

                rptNFEEventos.DataDefinition.FormulaFields("NValidas").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("NValidas").Text = "'X'"

            End If

            ' The same rule applies to "Sim": a single validated row in the grid ticks this
            ' marker.
            If btnXMLCienciaManifestacaoValidadas.Checked Or Validadas Then
                msg &= "Validadas, "

                rptNFEEventos.DataDefinition.FormulaFields("Validadas").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("Validadas").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Then

                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("d").Text = "'X'"

            End If

            ' This checkbox only adds a marker and a message entry; it does not change which
            ' fields are copied.
            If chkManifestacaoVencidas.Checked Then
                msg &= "Manifestação Fora do Prazo, "

                rptNFEEventos.DataDefinition.FormulaFields("manForaPrazo").Text = "'X'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("manForaPrazo").Text = "'X'"

            End If

            ' Mid drops the trailing ", ". For example, with only confirmation checked the result
            ' is 'Não houveram ocorrências de Retificação, Confirmação'.
            If ds.Tables(0).Rows.Count = 0 Then

                rptNFEEventos.DataDefinition.FormulaFields("SubMensagem").Text = "'" & Microsoft.VisualBasic.Mid(msg, 1, msg.Length - 2) & "'"
                rptNFEEventosComManifestacaoDefinitiva.DataDefinition.FormulaFields("SubMensagem").Text = "'" & Microsoft.VisualBasic.Mid(msg, 1, msg.Length - 2) & "'"

            End If

            Dim rptGerencial As New rptViewer

            If btnXMLManifestacaoDefinitivaConfirmacao.Checked Or
                btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or
                btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or
                btnXMLManifestacaoDefinitivaTodos.Checked _
                Then
                rptGerencial.rptDocument = rptNFEEventosComManifestacaoDefinitiva

            Else

                rptGerencial.rptDocument = rptNFEEventos

            End If
            ' ShowDialog blocks until the viewer closes, so disposal runs only after the user
            ' finishes with the report.
            rptGerencial.ShowDialog()
            rptGerencial.Dispose()
            rptNFEEventos.Close()
            rptNFEEventos.Dispose()
            rptNFEEventosComManifestacaoDefinitiva.Close()
            rptNFEEventosComManifestacaoDefinitiva.Dispose()

        Catch ex As Exception
            ' A failure at any step, such as a missing column, an unknown formula field or a
            ' report load error, ends here and the method returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Variant of the definitive listing that copies fewer fields and uses only rpt_NFEEventos.
    ''' Apuração date, user, SER and Validada stay unset, and no DeAte period formula is set. The
    ''' validation markers depend solely on the two buttons, not on grid contents.
    ''' </summary>
    Public Sub RelManifestacoesRetificacao_Validadas(ByVal Title As String)

        If MsgBox("Deseja imprimir a " & Title & "?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then

            Exit Sub

        End If

        Dim Mes As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        Try

            ' The table is built as in the definitive listing, one row per grid row in grid order.
            Dim dtLancamentos As New NFEEventosDataTable

            dtLancamentos.Namespace = "NFEEventos"

            For i As Integer = 0 To dtg.Rows.Count - 1

                Dim linha As NFEEventosRow
                linha = dtLancamentos.NewRow

                With linha

                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                    .DescricaoEvento = dtg.Rows(i).Cells("Codigo_DescricaoEvento").Value.ToString.Trim

                    .R150_PART_NOME = dtg.Rows(i).Cells("Participante").Value.ToString.Trim.ToUpper
                    .R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString.Trim.ToUpper

                    .VL_DOC = dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim

                    If dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim.Length > 0 Then
                        .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    End If

                    ' Only the event date is taken in these modes. Apuração and user columns are
                    ' not read here.
                    If optRetificacaoEventos.Checked Or
                        btnXMLManifestacaoDefinitivaConfirmacao.Checked Or
                        btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or
                        btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or
                        btnXMLManifestacaoDefinitivaTodos.Checked _
                        Then

                        .DataHoraEvento = dtg.Rows(i).Cells("DataEvento").Value.ToString.Trim

                    End If

                    ' Justification and days after emission again require one of the
                    ' definitive-manifestation buttons.
                    If btnXMLManifestacaoDefinitivaConfirmacao.Checked Or
                        btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or
                        btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or
                        btnXMLManifestacaoDefinitivaTodos.Checked _
                        Then

                        .Justificativa = dtg.Rows(i).Cells("Justificativa").Value.ToString.Trim
                        .DiasDoEventoPosEmissao = dtg.Rows(i).Cells("DiasDoEventoPosEmissao").Value.ToString.Trim
                    End If

                End With

                dtLancamentos.Rows.Add(linha)

            Next

            Dim ds As New DataSet

            ds.Tables.Add(dtLancamentos)

            Dim rptNFEEventos As New rpt_NFEEventos

            rptNFEEventos.SetDataSource(ds)

            ' The title is escaped the same way so that a quote in it cannot end the Crystal
            ' string literal early.
            rptNFEEventos.DataDefinition.FormulaFields("Title").Text = "'" & Microsoft.VisualBasic.Replace(Title, "'", "''") & " (" &
            IIf(cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") &
            ") " & "'"
            rptNFEEventos.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") &
                " (" & CaixaEntrada & ") '"
            rptNFEEventos.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"


            ' This has the same structure as in the definitive listing; Retificação is always
            ' present, so the trailing ", " trim below is always valid.
            Dim msg As String = "Não houveram ocorrências de "

            msg &= "Retificação, "

            If btnXMLManifestacaoDefinitivaConfirmacao.Checked Then
                msg &= "Confirmação, "

                rptNFEEventos.DataDefinition.FormulaFields("v").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaDesconhecimento.Checked Then
                msg &= "Desconhecimento, "

                rptNFEEventos.DataDefinition.FormulaFields("i").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Then
                msg &= "Não Realizada, "

                rptNFEEventos.DataDefinition.FormulaFields("d").Text = "'X'"

            End If

            ' Only the buttons drive these markers here; a grid containing "Sim" or "Não" values
            ' does not tick them.
            If btnXMLCienciaManifestacaoNaoValidadas.Checked Then
                msg &= "Não Validadas, "

                rptNFEEventos.DataDefinition.FormulaFields("NValidas").Text = "'X'"

            End If

            If btnXMLCienciaManifestacaoValidadas.Checked Then
                msg &= "Validadas, "

                rptNFEEventos.DataDefinition.FormulaFields("Validadas").Text = "'X'"

            End If

            If btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Then

                rptNFEEventos.DataDefinition.FormulaFields("d").Text = "'X'"

            End If

            ' With an empty grid, SubMensagem lists the active filters minus the final comma and
            ' space.
            If ds.Tables(0).Rows.Count = 0 Then
                rptNFEEventos.DataDefinition.FormulaFields("SubMensagem").Text = "'" & Microsoft.VisualBasic.Mid(msg, 1, msg.Length - 2) & "'"
            End If

            Dim rptGerencial As New rptViewer

            ' The single report is always displayed; there is no layout choice in this listing.
            rptGerencial.rptDocument = rptNFEEventos

            rptGerencial.ShowDialog()
            rptGerencial.Dispose()
            rptNFEEventos.Close()
            rptNFEEventos.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Lists cancellation events under a fixed title. It reads a different set of grid columns:
    ''' SER, COD_SIT, emitter data, robot query time and goods entry date. No filter markers, period
    ''' or empty-result message are set.
    ''' </summary>
    Public Sub RelCancelamentos()

        If MsgBox("Deseja imprimir a Listagem de Evento de Cancelamentos?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then

            Exit Sub

        End If

        Dim Mes As String = Format(txtDe.Value.Month, "00")
        Dim Ano As String = Format(txtDe.Value.Year, "0000")

        Try

            Dim dtLancamentos As New NFEEventosDataTable

            dtLancamentos.Namespace = "NFEEventos"

            For i As Integer = 0 To dtg.Rows.Count - 1

                Dim linha As NFEEventosRow
                linha = dtLancamentos.NewRow

                With linha

                    ' SER is read straight from the grid here instead of being derived from the
                    ' combo text.
                    .SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim

                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim

                    .R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim.ToUpper
                    .R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString.Trim.ToUpper

                    .CNPJCPFEmitente = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim.ToUpper
                    .RazaoSocialEmitente = dtg.Rows(i).Cells("RazaoSocialEmitente").Value.ToString.Trim.ToUpper
                    .UFEmitente = dtg.Rows(i).Cells("UFEmitente").Value.ToString.Trim.ToUpper

                    .VL_DOC = dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim
                    .COD_SIT = dtg.Rows(i).Cells("COD_SIT").Value.ToString.Trim

                    If dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim.Length > 0 Then
                        .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    End If

                    ' Each optional date is assigned only when its cell has text, so blank cells
                    ' leave the column at its default.
                    If dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim.Length > 0 Then
                        .DataHoraEvento = dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim
                    End If

                    If dtg.Rows(i).Cells("DataHoraConsultaEventoRobo").Value.ToString.Trim.Length > 0 Then
                        .DataHoraConsultaEventoRobo = dtg.Rows(i).Cells("DataHoraConsultaEventoRobo").Value.ToString.Trim
                    End If

                    If dtg.Rows(i).Cells("DataEntradaMercadoria").Value.ToString.Trim.Length > 0 Then
                        .DataEntradaMercadoria = dtg.Rows(i).Cells("DataEntradaMercadoria").Value.ToString.Trim
                    End If

                    ' The user name is upper-cased here, while the manifestation listings copy it
                    ' as-is.
                    .UsuarioDaManifestacao = dtg.Rows(i).Cells("UsuarioDaManifestacao").Value.ToString.Trim.ToUpper

                    ' The event code and description are joined with " - ", so values A and B give
                    ' "A - B".
                    .DescricaoEvento = dtg.Rows(i).Cells("CodigoDoEvento").Value.ToString.Trim & " - " & dtg.Rows(i).Cells("DescricaoEvento").Value.ToString.Trim

                End With

                dtLancamentos.Rows.Add(linha)

            Next

            Dim ds As New DataSet

            ds.Tables.Add(dtLancamentos)

            Dim rptNFEEventos As New rpt_NFEEventosCancelamentos

            rptNFEEventos.SetDataSource(ds)

            ' The title is a constant, so only the document-type suffix varies and no quote
            ' doubling is needed.
            rptNFEEventos.DataDefinition.FormulaFields("Title").Text = "'7 - Listagem do Evento de Cancelamentos (" &
            IIf(cmbTipoDocumento.Text.Contains("Entrada"), "Entrada", "Saída") &
            ") " & "'"
            ' The inbox name is escaped for the Crystal literal, while the inbox code is inserted
            ' unchanged.
            rptNFEEventos.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Microsoft.VisualBasic.Replace(CaixaEntradaNome, "'", "''") & " (" & CaixaEntrada & ") '"
            rptNFEEventos.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            Dim rptGerencial As New rptViewer

            rptGerencial.rptDocument = rptNFEEventos

            ' The report is closed and disposed only after the modal viewer returns.
            rptGerencial.ShowDialog()
            rptGerencial.Dispose()
            rptNFEEventos.Close()
            rptNFEEventos.Dispose()

        Catch ex As Exception
            ' Any failure in building or showing the cancellation report ends up in this message
            ' box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

End Class
