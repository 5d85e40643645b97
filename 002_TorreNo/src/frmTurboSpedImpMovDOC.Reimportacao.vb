' Marks grid rows for reimportation by turning the user's selection into filter text and then
' rerunning btnRefresh_Click. It also shows correction-letter text, copies tax values between
' columns and toggles the import button. For NF-e and CF-e rows, each distinct document is checked
' with CIAP.VerificaBemUsoCIAP. Documents with a CIAP match are listed in a dialog and left out of
' the filter. The rest are joined into a comma-separated list in txtNroNF or txtCHV_DOC. ECF rows
' become "fabrication|date" pairs in txtNroFabricacao. The correction-letter query uses the shared
' DB, cmd and RS objects, and opens and closes the connection itself.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the NF-e and SAT buttons. sender's Name only picks the confirmation text. The
    ''' actual branch is chosen by TipoDocumento, so either button follows the same rules for the
    ''' current document type.
    ''' </summary>
    Private Sub btnMarcarReimportar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMarcarReimportar.Click, btnMarcarSATReimportar.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Está Selecionada para Esta Operação", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim DOC As String = ""
        Dim CFE As String = ""
        Dim StrMsgNotasPresentesNoCIAP As String = ""
        Dim MsgPopup As String = ""
        ' sender is late-bound here. If its name matches neither button, the prompt holds only
        ' "Confirma?".
        If sender.name = "btnMarcarReimportar" Then
            MsgPopup = "A(s) NFE(s) de Acesso Selecionada(s) será(ão) Selecionada(s) para Reimportação"
        ElseIf sender.name = "btnMarcarSATReimportar" Then
            MsgPopup = "O(s) CFE(s) de Acesso Selecionado(s) será(ão) Selecionado(s) para Reimportação"
        End If
        MsgPopup += vbCrLf & vbCrLf & "Confirma?"
        If MsgBox(MsgPopup, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Contador As String = 0
        Dim Nota As String
        Dim DocCIAP As String
        Dim ChaveCIAP As String
        Dim IdentificadorCIAP As String
        Dim CIAP As CIAP

        DOC = ""
        CFE = ""
        Dim I As Integer
        For I = 0 To DataGridView1.SelectedRows.Count - 1

            ' Type "59" rows are keyed by CHV_CFE and checked with NR_SAT. All other types use
            ' NUM_DOC and CHV_NFE, so only one of DOC or CFE is ever filled in a run.
            If TipoDocumento = "59" Then
                '--------------------------------------------------------------------------------------------------------------------------------------
                ChaveCIAP = DataGridView1.SelectedRows(I).Cells("CHV_CFE").Value.ToString.Trim
                DocCIAP = DataGridView1.SelectedRows(I).Cells("NR_SAT").Value.ToString.Trim
                ' A plain substring test on the accumulated key list. It skips keys already
                ' collected, so several selected items of one CF-e cause a single CIAP lookup.
                If CFE.IndexOf(ChaveCIAP) = -1 Then
                    '============================================================================================================================================
                    CIAP = New CIAP(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, ConnectionStringSPED, CaixaEntrada)
                    ' A non-empty identifier means the document is tied to a CIAP asset. It is
                    ' reported and excluded, and only an empty result lets the key into the
                    ' filter.
                    IdentificadorCIAP = CIAP.VerificaBemUsoCIAP(DocCIAP, ChaveCIAP)
                    '============================================================================================================================================
                    If IdentificadorCIAP.Length <> 0 Then
                        ' Skips adding the identifier when the key text already appears in the
                        ' accumulated message.
                        If Not StrMsgNotasPresentesNoCIAP.Contains(ChaveCIAP) Then
                            StrMsgNotasPresentesNoCIAP += IdentificadorCIAP & vbCrLf
                        End If
                    Else
                        CFE += DataGridView1.SelectedRows(I).Cells("CHV_CFE").Value.ToString.Trim & ","
                    End If
                End If
            Else
                '--------------------------------------------------------------------------------------------------------------------------------------
                Nota = DataGridView1.SelectedRows(I).Cells("NUM_DOC").Value.ToString.Trim
                ChaveCIAP = DataGridView1.SelectedRows(I).Cells("CHV_NFE").Value.ToString.Trim
                ' Blank numbers are ignored. Wrapping both sides in commas stops partial matches:
                ' with DOC "123," a note "12" searches ",12," in ",123,", finds nothing, and is
                ' added.
                If Nota.Length <> 0 AndAlso ("," & DOC).IndexOf("," & Nota & ",") = -1 Then
                    '============================================================================================================================================
                    CIAP = New CIAP(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, ConnectionStringSPED, CaixaEntrada)
                    IdentificadorCIAP = CIAP.VerificaBemUsoCIAP(Nota, ChaveCIAP)
                    '============================================================================================================================================
                    If IdentificadorCIAP.Length <> 0 Then
                        If Not StrMsgNotasPresentesNoCIAP.Contains(ChaveCIAP) Then
                            StrMsgNotasPresentesNoCIAP += IdentificadorCIAP & vbCrLf
                        End If
                    Else
                        DOC += Nota & ","
                        Contador = Contador + 1
                    End If
                End If
            End If
        Next

        ' The dialog only reports the excluded documents. Any remaining documents still go on to
        ' the filter below.
        If StrMsgNotasPresentesNoCIAP.Trim.Length <> 0 Then
            Dim TextoErro As String
            TextoErro = "====================================================================================================================" & vbCrLf
            TextoErro += "NOTAS PRESENTES DO CIAP - Não é permitida a re-importação" & vbCrLf
            TextoErro += "====================================================================================================================" & vbCrLf
            TextoErro += "" & vbCrLf
            TextoErro += "O Bem precisa estar com o último Tipo do Movimento entre os movimentos de Baixa (BA, AT, PE ou OT)" & vbCrLf
            TextoErro += "" & vbCrLf
            TextoErro += "--------------------------------------------------------------------------------------------------------------------" & vbCrLf
            TextoErro += "DOC - CHAVE - ITEM - BEM - TIPO - DATA DA IMOBILIZAÇÃO - DESCRIÇÃO " & vbCrLf
            TextoErro += "--------------------------------------------------------------------------------------------------------------------" & vbCrLf
            TextoErro += StrMsgNotasPresentesNoCIAP
            TextoErro += vbCrLf
            TextoErro += vbCrLf

            Dim FS = New TORROREXFuncoes.frmMsg
            FS.TituloTela = "MENSAGEM"
            FS.Texto = TextoErro
            FS.ShowDialog()

        End If

        ' Drops the trailing comma, so "10,11," becomes "10,11". If every document was excluded or
        ' blank, the handler leaves without touching the filters or refreshing.
        If TipoDocumento = "59" Then
            If CFE.Length > 0 Then
                CFE = CFE.Substring(0, CFE.Length - 1)
            Else
                Exit Sub
            End If
        Else
            If DOC.Length > 0 Then
                DOC = DOC.Substring(0, DOC.Length - 1)
            Else
                Exit Sub
            End If
        End If

        ' Both key fields are written, and the unused one becomes empty, so a previous filter is
        ' cleared.
        cmbStatus.SelectedIndex = 1
        txtNroNF.Text = DOC.Trim
        txtCHV_DOC.Text = CFE.Trim
        txtDe.Text = "01"
        ' Builds "01/MM/yyyy" from the competency and parses it with CDate under the current
        ' culture.
        txtAte.Text = txtDe.Text & "/" & Format(txtCompetencia.Value, "MM/yyyy")
        ' Next month's first day minus one day gives the last day of the competency month. For
        ' February in a non-leap year this yields 28, written as "28".
        txtAte.Text = Format(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(txtAte.Text))).Day, "00")
        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Same guards and confirmation as the NF-e/CF-e handler, but without a CIAP check. Each row is
    ''' keyed by fabrication number plus document date.
    ''' </summary>
    Private Sub btnSelecionarECFParaReimportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionarECFParaReimportar.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Está Selecionada para Esta Operação", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim MsgPopup As String
        MsgPopup = "A(s) ECF(s) Selecionada(s) será(ão) Marcada(s) para Reimportação"
        MsgPopup += vbCrLf & vbCrLf & "Confirma?"
        If MsgBox(MsgPopup, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim ECF_DOC As String = ""
        Dim ECF_FAB As String = ""

        Dim I As Integer
        For I = 0 To DataGridView1.SelectedRows.Count - 1
            ECF_FAB = DataGridView1.SelectedRows(I).Cells("ECF_FAB").Value.ToString.Trim
            ' Key format is ECF_FAB|yyyy/MM/dd, so one ECF appears once per distinct date.
            ' C405_DT_DOC must be parseable by CDate or the handler throws.
            ECF_FAB = ECF_FAB & "|" & Format(CDate(DataGridView1.SelectedRows(I).Cells("C405_DT_DOC").Value.ToString.Trim), "yyyy/MM/dd")
            ' Comma-wrapped lookup prevents duplicate pairs when several rows share an ECF and
            ' date.
            If ("," & ECF_DOC).IndexOf("," & ECF_FAB & ",") = -1 Then
                ECF_DOC += ECF_FAB & ","
            End If
        Next

        ' Removes the trailing comma before the list is placed in txtNroFabricacao.
        If ECF_DOC.Trim.Length <> 0 Then
            ECF_DOC = ECF_DOC.Substring(0, ECF_DOC.Length - 1)
        End If

        cmbStatus.SelectedIndex = 1
        txtNroFabricacao.Text = ECF_DOC.Trim
        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Shows every correction text (event type 110110) stored for the first selected row's NF-e key
    ''' and the current CaixaEntrada. Each text is appended after a line break.
    ''' </summary>
    Private Sub btnVerCartaCorrecao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVerCartaCorrecao.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        Dim DOC As String = ""
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim Texto As String
            Texto = ""
            SQL = "select xCorrecao from RFDNFEEVE ev (nolock) "
            ' OleDb binds "?" placeholders by position, so the AddWithValue calls must stay in
            ' this order. The "@" names are not used for matching.
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and ChaveAcessoNFE = ?"
            SQL = SQL & " and tpEvento = '110110'"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' A Nothing CaixaEntrada is sent as an empty string rather than left unset.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@ChaveAcessoNFE", DataGridView1.SelectedRows(0).Cells("CHV_NFE").Value.ToString)
            RS = cmd.ExecuteReader()
            Do While RS.Read()
                Texto = Texto & vbCrLf & RS("xCorrecao").ToString.Trim
            Loop
            RS.Close()

            MsgBox("TEXTO: " & vbCrLf & Texto, MsgBoxStyle.Information, "TEXTO CARTA DE CORREÇÃO")

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Runs on success and on error. It leaves cmd without parameters and the shared
            ' connection closed for the next user of DB.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Disables the correction-letter button on every row change. It is enabled again only for
    ''' non-"59" documents when the status filter is not one of the four listed texts.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        btnVerCartaCorrecao.Enabled = False
        If TipoDocumento <> "59" Then
            If cmbStatus.Text <> "<não importados>" And cmbStatus.Text <> "<importados>" And cmbStatus.Text <> "<excluidos não impedidos>" And cmbStatus.Text <> "<todos>" Then
                btnVerCartaCorrecao.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every selected cell must be in C170_VL_OUT_DA. The first cell in another column stops the
    ''' loop with a message, and cells processed before it keep their new values.
    ''' </summary>
    Private Sub toolCopiarValorDoICMSST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCopiarValorDoICMSST.Click

        Dim iSelect As Integer
        For iSelect = 0 To DataGridView1.SelectedCells.Count() - 1

            Dim cell1 As DataGridViewCell
            Dim CellName As String
            cell1 = DataGridView1.SelectedCells(iSelect)
            CellName = DataGridView1.Columns(cell1.ColumnIndex).Name
            If CellName <> "C170_VL_OUT_DA" Then
                MsgBox("Não é possível copiar o Valor da ST para Essa coluna", MsgBoxStyle.Exclamation, "ERRO")
                Exit Sub
            Else
                ' Each value has the culture's group separator removed and commas turned into
                ' dots, so Val can read it. In pt-BR, "1.234,50" becomes "1234.50". The cell gets
                ' its own value plus ICMS ST plus IPI, so 100,00 + 10,00 + 5,00 gives "115,00".
                ' Running it twice adds the taxes again.
                DataGridView1.Rows(cell1.RowIndex).Cells(CellName).Value = Format(CDbl(Val(DataGridView1.Rows(cell1.RowIndex).Cells(CellName).Value.ToString.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "").Replace(",", ".")) + Val(DataGridView1.Rows(cell1.RowIndex).Cells("C170_VL_ICMS_ST").Value.ToString.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "").Replace(",", ".")) + Val(DataGridView1.Rows(cell1.RowIndex).Cells("C170_VL_IPI").Value.ToString.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "").Replace(",", "."))), "#,##0.00")
                ' Flags the row so its changed value is picked up for saving.
                DataGridView1.Rows(cell1.RowIndex).Cells("FlagSalvar").Value = "S"
            End If
        Next

    End Sub

    ''' <summary>
    ''' The import button is usable only while optSemTicketAberto is checked.
    ''' </summary>
    Private Sub optTicket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSemTicketAberto.Click
        If Not optSemTicketAberto.Checked Then
            btnImportar.Enabled = False
        Else
            btnImportar.Enabled = True
        End If


    End Sub

End Class
