' Handles editing of the notes in dtgNotas and of whole records in DataGridView1, plus export,
' Excel, print and retification choices. Save and delete first change dtgNotas, then fill a new
' R2010Funcoes with the connection strings, CaixaEntrada, the year and month of dtpGeracao and the
' ID in txtID, and call its R2010 or R2020 method depending on TipoServico. Each change is then
' logged through GravaLogREINF, which is given the SQL that R2010Funcoes holds after that call, so
' the log must come after the save or delete. txtnumDocto.ReadOnly acts as the mode flag: when it
' is editable a new note is added, and when it is read-only the selected row is edited. After a
' save or a note delete, btnNovoItem_Click clears the entry fields and DataGridView1_CellClick
' reloads the selection.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXLeitor
Imports System.Xml.Linq
Imports System.Math


Partial Public Class R2010
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the entry fields into dtgNotas, then saves the whole grid, not only the changed row.
    ''' Add mode fills every column of a new row and logs "I" with a trace text. Edit mode
    ''' overwrites only the service type, obs and value columns of CurrentRow, keeping number,
    ''' series and date, and logs "A" with an empty trace text.
    ''' </summary>
    Private Sub btnSalvarItem_Click(sender As Object, e As EventArgs) Handles btnSalvarItem.Click
        Try
            ' A service type is required in both modes, because its code is copied into the row
            ' below.
            If cmbtpServico.SelectedIndex = -1 Then
                MsgBox("Selecione o Tipo de Serviço!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If

            ' A note number is only required in add mode; in edit mode the number already in the
            ' row is kept.
            If txtnumDocto.Text.Trim = "" And txtnumDocto.ReadOnly = False Then
                MsgBox("Informe o número da nota!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If

            Dim Rastreio As String = ""
            Dim tipoAcao As String = ""
            Dim qCELL As String

            ' An editable number box means the fields describe a new note, not the selected one.
            If txtnumDocto.ReadOnly = False Then
                dtgNotas.Rows.Add()
                ' The index of the row just added is kept in a String and converted back to a
                ' number when it is used to index Rows.
                qCELL = dtgNotas.Rows.GetLastRow(DataGridViewElementStates.None)
                dtgNotas.Rows(qCELL).Cells("CaixaEntrada").Value = CaixaEntrada
                dtgNotas.Rows(qCELL).Cells("numDocto").Value = txtnumDocto.Text.Trim
                dtgNotas.Rows(qCELL).Cells("serie").Value = txtserie.Text.Trim()
                ' The date is stored as the picker's formatted Text, so the cell holds a string in
                ' the picker's display format.
                dtgNotas.Rows(qCELL).Cells("dtEmissaoNF").Value = dtpdtEmissaoNF.Text
                ' Only the first nine characters of the combo text are stored, so every item must
                ' be at least nine characters long or Substring throws; for example "123456789 -
                ' X" gives "123456789".
                dtgNotas.Rows(qCELL).Cells("tpServico").Value = cmbtpServico.Text.Substring(0, 9).Trim
                dtgNotas.Rows(qCELL).Cells("obs").Value = txtobs.Text.Trim()
                dtgNotas.Rows(qCELL).Cells("vlrBruto").Value = txtvlrBruto.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrBaseRet").Value = txtvlrBaseRet.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrRetencao").Value = txtvlrRetencao.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrRetSub").Value = txtvlrRetSub.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrNRetPrinc").Value = txtvlrNRetPrinc.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrServicos15").Value = txtvlrServicos15.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrServicos20").Value = txtvlrServicos20.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrServicos25").Value = txtvlrServicos25.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrAdicional").Value = txtvlrAdicional.Text.Trim
                dtgNotas.Rows(qCELL).Cells("vlrNRetAdic").Value = txtvlrNRetAdic.Text.Trim

                tipoAcao = "I"
                Rastreio = "NOTA INCLUÍDA MANUALMENTE"
            Else
                ' The check uses the selected rows, but the values are written to CurrentRow.
                If dtgNotas.SelectedRows.Count = 0 Then
                    MsgBox("Não existem linhas para salvar!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If

                dtgNotas.CurrentRow.Cells("tpServico").Value = cmbtpServico.Text.Substring(0, 9).Trim
                dtgNotas.CurrentRow.Cells("obs").Value = txtobs.Text.Trim()
                dtgNotas.CurrentRow.Cells("vlrBruto").Value = txtvlrBruto.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrBaseRet").Value = txtvlrBaseRet.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrRetencao").Value = txtvlrRetencao.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrRetSub").Value = txtvlrRetSub.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrNRetPrinc").Value = txtvlrNRetPrinc.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrServicos15").Value = txtvlrServicos15.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrServicos20").Value = txtvlrServicos20.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrServicos25").Value = txtvlrServicos25.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrAdicional").Value = txtvlrAdicional.Text.Trim
                dtgNotas.CurrentRow.Cells("vlrNRetAdic").Value = txtvlrNRetAdic.Text.Trim

                tipoAcao = "A"
            End If

            ' A new R2010Funcoes is built for each save; TipoServico "T" saves as event R2010, and
            ' any other value saves as R2020.
            Dim R2010F As New TORROREXFuncoes.R2010Funcoes
            R2010F.TipoServico = TipoServico
            R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R2010F.CaixaEntrada = CaixaEntrada
            R2010F.Ano = dtpGeracao.Value.Year
            R2010F.Mes = dtpGeracao.Value.Month
            R2010F.ID = txtID.Text.Trim
            R2010F.Usuario = My.MySettings.Default.UsuarioLogin
            If TipoServico = "T" Then
                R2010F.Evento = "R2010"
                R2010F.Origem = "TELA R-2010"
                ' The whole dtgNotas grid is passed, so rows added or edited earlier are saved as
                ' well.
                R2010F.SalvaR2010ItensGrid(dtgNotas)
            Else
                R2010F.Evento = "R2020"
                R2010F.Origem = "TELA R-2020"
                R2010F.SalvaR2020ItensGrid(dtgNotas)
            End If

            ' The event name given to the log is "R2010" in both branches; only the Origem set
            ' above differs.
            Dim TORROREXReinfPrincipalF As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", Rastreio, R2010F.ID, tipoAcao)

            MsgBox("Itens salvos com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' Returns the form to add mode and reloads the record's notes; the event args are
            ' passed as Nothing.
            btnNovoItem_Click(sender, e)
            DataGridView1_CellClick(sender, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected note only after the user gives a justification. That text, with the
    ''' note number and date, becomes the log message. If no note is left selected afterwards, the
    ''' user may delete the whole record.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Try
            If dtgNotas.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ERRO")
                Exit Sub
            End If

            Dim justificativaExclusao As String = ""
            ' InputBox returns an empty string on Cancel as well, so blank text or Cancel aborts
            ' the deletion.
            Do
                justificativaExclusao = InputBox("Informe uma justificativa para a exclusão:", "ATENÇÃO!", "")
                If justificativaExclusao.Trim.Length = 0 Then
                    MsgBox("Exclusão permitida somente se houver justificativa.", MsgBoxStyle.Critical, "ERRO")
                    Exit Sub
                End If
            Loop While justificativaExclusao.Trim.Length = 0

            ' Number and date are read before the row is removed, because afterwards the row is
            ' gone.
            Dim NF As String = dtgNotas.SelectedRows(0).Cells("numDocto").Value
            Dim dataEmissaoNF As String = dtgNotas.SelectedRows(0).Cells("dtEmissaoNF").Value

            ' The row leaves the grid first: for R2020 the remaining grid is saved again, so the
            ' deleted note must already be gone by then.
            dtgNotas.Rows.Remove(dtgNotas.SelectedRows.Item(0))

            Dim R2010F As New TORROREXFuncoes.R2010Funcoes
            R2010F.TipoServico = TipoServico
            R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R2010F.CaixaEntrada = CaixaEntrada
            R2010F.Ano = dtpGeracao.Value.Year
            R2010F.Mes = dtpGeracao.Value.Month
            R2010F.ID = txtID.Text.Trim()
            ' Justificativa is built here so that the log call below can reuse it as its trace
            ' text.
            R2010F.Justificativa = "NOTA DE NÚMERO " & NF & " COM DATA DE EMISSÃO EM " & dataEmissaoNF & " FOI EXCLUÍDA NESSA ALTERAÇÃO. JUSTIFICATIVA: " & justificativaExclusao
            If TipoServico = "T" Then
                ' R2010 deletes the note by record ID and note number; R2020 instead saves the
                ' reduced grid.
                R2010F.ExcluiNota2010Itens(R2010F.ID, NF)
            Else
                R2010F.SalvaR2020ItensGrid(dtgNotas)
            End If

            Dim TORROREXReinfPrincipalF As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", R2010F.Justificativa, R2010F.ID, "E")

            MsgBox("Excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' The selection count after the removal is the test for whether any notes are left.
            If dtgNotas.SelectedRows.Count = 0 Then
                If MsgBox("Não existem mais notas para esse registro. Deseja excluir o registro inteiro?", MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                    ' The whole record is removed only on Yes and is logged separately; the grid
                    ' is refreshed either way.
                    R2010F.ExcluiRegistroR2010REINF(R2010F.ID)
                    TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", "REGISTRO " & R2010F.ID & " EXCLUÍDO PELO USUÁRIO POR NÃO EXISTIREM MAIS NOTAS.", R2010F.ID, "E")
                End If

                btnRefresh_Click(sender, e)
            Else
                ' With notes still left, the totals are recalculated before the form is reset.
                R2010F.CalculaTotais()
                btnNovoItem_Click(sender, e)
                DataGridView1_CellClick(sender, Nothing)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the event XML of each record selected in DataGridView1 to a folder the user picks;
    ''' Cancel exits without writing anything.
    ''' </summary>
    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        Try
            Dim pathMonitor As String = ""

            Dim folderBrowserDialog1 As New FolderBrowserDialog()
            If folderBrowserDialog1.ShowDialog = DialogResult.OK Then
                pathMonitor = folderBrowserDialog1.SelectedPath
            Else
                Exit Sub
            End If

            For iRow = 0 To DataGridView1.SelectedRows.Count - 1
                Dim evento As String = ""
                Dim R2010F As New R2010Funcoes
                ' R2010 also needs the provider taken from the Prestador column before its lookup;
                ' R2020 needs only the ID.
                If TipoServico = "T" Then
                    evento = "R2010"
                    R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
                    R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
                    R2010F.CaixaEntrada = CaixaEntrada
                    R2010F.ID = DataGridView1.SelectedRows(iRow).Cells("ID").Value.ToString().Trim()
                    R2010F.cnpjPrestador = DataGridView1.SelectedRows(iRow).Cells("Prestador").Value
                    R2010F.BuscaRegistroIDR2010()
                ElseIf TipoServico = "P" Then
                    evento = "R2020"
                    R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
                    R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
                    R2010F.CaixaEntrada = CaixaEntrada
                    R2010F.ID = DataGridView1.SelectedRows(iRow).Cells("ID").Value.ToString().Trim()
                    R2010F.BuscaRegistroIDR2020()
                End If

                ' The file is named after the record ID and, with append False, any file of the
                ' same name is overwritten.
                My.Computer.FileSystem.WriteAllText(pathMonitor & "/" & R2010F.ID & ".xml", R2010F.XMLEvt, False)
            Next

            MsgBox("Salvos com sucesso na pasta: " & pathMonitor, MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With no rows there is nothing to export, so the Excel call is skipped.
    ''' </summary>
    Private Sub btnExportarExcel_Click(sender As Object, e As EventArgs) Handles btnExportarExcel.Click
        Try
            If dtgNotas.Rows.Count = 0 Then
                Exit Sub
            End If
            Funcoes.ExportToExcel(dtgNotas, "", True, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the general report for the month of dtpGeracao and the current TipoServico, limited
    ''' to sent records when the user answers Yes.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Try
            Dim ApenasEnviados As Boolean = False

            If MsgBox("Deseja imprimir somente registros que já foram enviados?", MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                ApenasEnviados = True
            End If

            Dim r2010FRel As New R2010Funcoes
            r2010FRel.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            r2010FRel.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            r2010FRel.CaixaEntrada = CaixaEntrada
            r2010FRel.Ano = dtpGeracao.Value.Year
            r2010FRel.Mes = dtpGeracao.Value.Month
            r2010FRel.TipoServico = TipoServico
            r2010FRel.MySettingsNomeCentralizador = MySettingsNomeCentralizador
            r2010FRel.MySettingsCentralizador = MySettingsCentralizador
            r2010FRel.ImprimeRelGeral(ApenasEnviados)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Choosing the text "2 - Arquivo de retificação" exactly looks up the receipt number for the
    ''' current ID and month; any other choice clears the receipt. This lookup builds
    ''' TORROREXReinfPrincipalFuncoes from GCD and Diversos values, while the other handlers pass
    ''' empty strings and the form's connection strings.
    ''' </summary>
    Private Sub cmbIndRetif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIndRetif.SelectedIndexChanged
        Try
            If cmbIndRetif.Text = "2 - Arquivo de retificação" Then
                Dim Recibo As String = ""
                Dim TORROREXReinfPrincipalF As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                ' Recibo is read back after the call, so the call is what fills it.
                TORROREXReinfPrincipalF.BuscaNroReciboRetif(Recibo, txtID.Text, dtpGeracao.Value.Year, dtpGeracao.Value.Month)
                ' Only when a receipt is found is the current ID kept in IDAntigo before BuscaID
                ' runs, so IDAntigo keeps the ID the receipt belongs to.
                If Not Recibo.Trim = "" Then
                    txtnrRecibo.Text = Recibo.Trim
                    IDAntigo = txtID.Text
                    BuscaID()
                End If
            Else
                txtnrRecibo.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the entry panel into add mode: number, series and date become editable again, the
    ''' service type is cleared, and each value box is set to zero.
    ''' </summary>
    Private Sub btnNovoItem_Click(sender As Object, e As EventArgs) Handles btnNovoItem.Click
        txtserie.ReadOnly = False
        txtnumDocto.ReadOnly = False

        dtpdtEmissaoNF.Enabled = True

        txtserie.Text = ""
        txtnumDocto.Text = ""
        ' The picker starts at today (set as a date: Mono's picker reads its Text only in its own format).
        dtpdtEmissaoNF.Value = Date.Now
        ' The number 0 is converted implicitly to the text "0" for each value box.
        txtvlrBruto.Text = 0
        txtobs.Text = ""
        cmbtpServico.SelectedIndex = -1
        txtvlrBaseRet.Text = 0
        txtvlrRetencao.Text = 0
        txtvlrRetSub.Text = 0
        txtvlrNRetPrinc.Text = 0
        txtvlrServicos15.Text = 0
        txtvlrServicos20.Text = 0
        txtvlrServicos25.Text = 0
        txtvlrAdicional.Text = 0
        txtvlrNRetAdic.Text = 0

        ' The LostFocus handler is called with each value box as sender, so the one handler
        ' formats all ten boxes.
        txtvlrTotalBruto_LostFocus(txtvlrBruto, e)
        txtvlrTotalBruto_LostFocus(txtvlrBaseRet, e)
        txtvlrTotalBruto_LostFocus(txtvlrRetencao, e)
        txtvlrTotalBruto_LostFocus(txtvlrRetSub, e)
        txtvlrTotalBruto_LostFocus(txtvlrNRetPrinc, e)
        txtvlrTotalBruto_LostFocus(txtvlrServicos15, e)
        txtvlrTotalBruto_LostFocus(txtvlrServicos20, e)
        txtvlrTotalBruto_LostFocus(txtvlrServicos25, e)
        txtvlrTotalBruto_LostFocus(txtvlrAdicional, e)
        txtvlrTotalBruto_LostFocus(txtvlrNRetAdic, e)
    End Sub

    ''' <summary>
    ''' Deletes the whole record selected in DataGridView1 after a Yes/No confirmation, and then
    ''' refreshes the form.
    ''' </summary>
    Private Sub btnExcluirReg_Click(sender As Object, e As EventArgs) Handles btnExcluirReg.Click
        Try
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ERRO")
                Exit Sub
            End If

            If MsgBox("TODO o registro será excluído. Deseja continuar?", MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim R2010F As New R2010Funcoes
            R2010F.TipoServico = TipoServico
            R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R2010F.CaixaEntrada = CaixaEntrada
            R2010F.Ano = dtpGeracao.Value.Year
            R2010F.Mes = dtpGeracao.Value.Month
            ' The record deleted is the one in the selected row of DataGridView1.
            R2010F.ID = DataGridView1.SelectedRows(0).Cells("ID").Value.ToString.Trim
            Dim TORROREXReinfPrincipalF As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' For "T" the notes are deleted before the record, and each delete gets its own log
            ' entry; for other types only the record delete is called.
            If TipoServico = "T" Then
                ' An empty note number is passed here, unlike the single-note delete, which passes
                ' the row's number.
                R2010F.ExcluiNota2010Itens(R2010F.ID, "")
                TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", "NOTAS DO REGISTRO " & R2010F.ID & " EXCLUÍDAS PELA OPÇÃO DE EXCLUIR REGISTRO.", R2010F.ID, "E")

                R2010F.ExcluiRegistroR2010REINF(R2010F.ID)
                TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", "REGISTRO " & R2010F.ID & " EXCLUÍDO PELA OPÇÃO DE EXCLUIR REGISTRO.", R2010F.ID, "E")
            Else
                R2010F.ExcluiRegistroR2010REINF(R2010F.ID)
                TORROREXReinfPrincipalF.GravaLogREINF(R2010F.SQL, "TELA R-2010", My.MySettings.Default.UsuarioLogin, "R2010", "REGISTRO " & R2010F.ID & " EXCLUÍDO PELA OPÇÃO DE EXCLUIR REGISTRO.", R2010F.ID, "E")
            End If

            MsgBox("Excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
