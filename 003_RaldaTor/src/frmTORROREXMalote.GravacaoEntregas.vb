' Validates and saves the delivery rows of the form. Each filing code has its own executor and
' information-origin combo boxes, and all rows share a single due-day text box.
' ConsistenciasEntregas clears the form-level Salvar flags and then sets one for each row that has
' text in either combo box. It also gathers the label text of incomplete rows into one warning.
' SalvarEntregas opens the DB2 connection, starts a transaction and runs that validation, then
' passes each flagged row to TSPEDMalote.SalvarTabelaMalote on the same connection, command and
' transaction before committing once; the flags carry the validation result, so validation must
' run before the save calls.
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

#Region "Processos"


    ''' <summary>
    ''' Returns True when every started row is complete and the due day is a number from 1 to 31.
    ''' Otherwise it shows one warning listing the problems and returns False. A row counts as
    ''' started when either of its two combo boxes has text. Rows with both combo boxes empty are
    ''' skipped and keep their flag False. The detail text box of a row is never checked.
    ''' </summary>
    Private Function ConsistenciasEntregas() As Boolean

        ConsistenciasEntregas = True

        ' All flags are cleared first, so a row emptied since an earlier call is not saved because
        ' of a leftover True value.
        SalvarINTC = False
        SalvarPGSN = False
        SalvarDASN = False
        SalvarEFDC = False
        SalvarEFDI = False
        SalvarLRPS = False
        SalvarBLCP = False
        SalvarSINT = False
        SalvarGIA = False
        SalvarDAS = False
        SalvarGARE = False
        SalvarDAFI = False
        SalvarDFPC = False
        SalvarLVM2 = False
        SalvarLVM1 = False
        SalvarLVM8 = False
        SalvarLVM9 = False
        SalvarINTF = False
        SalvarISS = False

        ' Collects one line per problem; whether it ends up blank decides the result.
        Dim MsgRetorno As String = ""

        ' Val reads only the leading number, so a blank or non-numeric day gives 0 and is
        ' reported; "10a" is not numeric and is reported too. The day is checked even when no
        ' filing row is filled.
        If Not IsNumeric(txtDiaLimiteEntregas.Text) Or Val(txtDiaLimiteEntregas.Text) < 1 Or Val(txtDiaLimiteEntregas.Text) > 31 Then
            ' This line starts with two spaces, unlike the row lines, which are the bare label
            ' texts.
            MsgRetorno = MsgRetorno & "  Dia Limite preenchido Inválido." & vbCrLf
        End If

        ' The same pattern repeats for each code below: text in either combo marks the row for
        ' saving, and a missing executor, missing origin or empty day adds the row's label. For
        ' example, executor filled and origin empty sets SalvarINTC to True and appends
        ' lblINTC.Text, so the function returns False and SalvarEntregas saves nothing.
        If cmbExecutorINTC.Text <> "" Or cmbOrigemInformacaoINTC.Text <> "" Then
            SalvarINTC = True
            ' An empty day fails here and also fails the day check above, so it reports both the
            ' day line and every started row's label.
            If cmbExecutorINTC.Text = "" Or cmbOrigemInformacaoINTC.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblINTC.Text & vbCrLf
            End If
        End If

        If cmbExecutorPGSN.Text <> "" Or cmbOrigemInformacaoPGSN.Text <> "" Then
            SalvarPGSN = True
            If cmbExecutorPGSN.Text = "" Or cmbOrigemInformacaoPGSN.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblPGSN.Text & vbCrLf
            End If
        End If

        If cmbExecutorDASN.Text <> "" Or cmbOrigemInformacaoDASN.Text <> "" Then
            SalvarDASN = True
            If cmbExecutorDASN.Text = "" Or cmbOrigemInformacaoDASN.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblDASN.Text & vbCrLf
            End If
        End If

        If cmbExecutorEFDC.Text <> "" Or cmbOrigemInformacaoEFDC.Text <> "" Then
            SalvarEFDC = True
            If cmbExecutorEFDC.Text = "" Or cmbOrigemInformacaoEFDC.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblEFDC.Text & vbCrLf
            End If
        End If

        If cmbExecutorEFDI.Text <> "" Or cmbOrigemInformacaoEFDI.Text <> "" Then
            SalvarEFDI = True
            If cmbExecutorEFDI.Text = "" Or cmbOrigemInformacaoEFDI.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblEFDI.Text & vbCrLf
            End If
        End If

        If cmbExecutorLRPS.Text <> "" Or cmbOrigemInformacaoLRPS.Text <> "" Then
            SalvarLRPS = True
            If cmbExecutorLRPS.Text = "" Or cmbOrigemInformacaoLRPS.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblLRPS.Text & vbCrLf
            End If
        End If

        If cmbExecutorBLCP.Text <> "" Or cmbOrigemInformacaoBLCP.Text <> "" Then
            SalvarBLCP = True
            If cmbExecutorBLCP.Text = "" Or cmbOrigemInformacaoBLCP.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblBLCP.Text & vbCrLf
            End If
        End If

        If cmbExecutorSINT.Text <> "" Or cmbOrigemInformacaoSINT.Text <> "" Then
            SalvarSINT = True
            If cmbExecutorSINT.Text = "" Or cmbOrigemInformacaoSINT.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblSINT.Text & vbCrLf
            End If
        End If

        If cmbExecutorGIA.Text <> "" Or cmbOrigemInformacaoGIA.Text <> "" Then
            SalvarGIA = True
            If cmbExecutorGIA.Text = "" Or cmbOrigemInformacaoGIA.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblGIA.Text & vbCrLf
            End If
        End If

        If cmbExecutorDAS.Text <> "" Or cmbOrigemInformacaoDAS.Text <> "" Then
            SalvarDAS = True
            If cmbExecutorDAS.Text = "" Or cmbOrigemInformacaoDAS.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblDAS.Text & vbCrLf
            End If
        End If

        If cmbExecutorGARE.Text <> "" Or cmbOrigemInformacaoGARE.Text <> "" Then
            SalvarGARE = True
            If cmbExecutorGARE.Text = "" Or cmbOrigemInformacaoGARE.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblGARE.Text & vbCrLf
            End If
        End If

        If cmbExecutorDAFI.Text <> "" Or cmbOrigemInformacaoDAFI.Text <> "" Then
            SalvarDAFI = True
            If cmbExecutorDAFI.Text = "" Or cmbOrigemInformacaoDAFI.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblDAFI.Text & vbCrLf
            End If
        End If

        If cmbExecutorDFPC.Text <> "" Or cmbOrigemInformacaoDFPC.Text <> "" Then
            SalvarDFPC = True
            If cmbExecutorDFPC.Text = "" Or cmbOrigemInformacaoDFPC.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblDFPC.Text & vbCrLf
            End If
        End If

        If cmbExecutorLVM2.Text <> "" Or cmbOrigemInformacaoLVM2.Text <> "" Then
            SalvarLVM2 = True
            If cmbExecutorLVM2.Text = "" Or cmbOrigemInformacaoLVM2.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblLVM2.Text & vbCrLf
            End If
        End If

        If cmbExecutorLVM1.Text <> "" Or cmbOrigemInformacaoLVM1.Text <> "" Then
            SalvarLVM1 = True
            If cmbExecutorLVM1.Text = "" Or cmbOrigemInformacaoLVM1.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblLVM1.Text & vbCrLf
            End If
        End If

        If cmbExecutorLVM8.Text <> "" Or cmbOrigemInformacaoLVM8.Text <> "" Then
            SalvarLVM8 = True
            If cmbExecutorLVM8.Text = "" Or cmbOrigemInformacaoLVM8.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblLVM8.Text & vbCrLf
            End If
        End If

        If cmbExecutorLVM9.Text <> "" Or cmbOrigemInformacaoLVM9.Text <> "" Then
            SalvarLVM9 = True
            If cmbExecutorLVM9.Text = "" Or cmbOrigemInformacaoLVM9.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblLVM9.Text & vbCrLf
            End If
        End If

        If cmbExecutorINTF.Text <> "" Or cmbOrigemInformacaoINTF.Text <> "" Then
            SalvarINTF = True
            If cmbExecutorINTF.Text = "" Or cmbOrigemInformacaoINTF.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblINTF.Text & vbCrLf
            End If
        End If

        If cmbExecutorISS.Text <> "" Or cmbOrigemInformacaoISS.Text <> "" Then
            SalvarISS = True
            If cmbExecutorISS.Text = "" Or cmbOrigemInformacaoISS.Text = "" Or txtDiaLimiteEntregas.Text = "" Then
                MsgRetorno = MsgRetorno & lblISS.Text & vbCrLf
            End If
        End If


        ' Trim strips whitespace including vbCrLf, so a message made only of line breaks and blank
        ' label texts counts as empty and the function keeps the True set at the start.
        If MsgRetorno.Trim.Length <> 0 Then
            MsgBox("Para Salvar as Entregas é Obrigatório o preenchimento do Executor, Origem Informação e o Dia Limite!" & vbCrLf & "Inconsistências nos Documentos abaixo:!" & vbCrLf & MsgRetorno, MsgBoxStyle.Exclamation, "MENSAGEM")
            ' False is returned only after the warning is shown; with no problems the function
            ' falls through with its initial True.
            ConsistenciasEntregas = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Saves every flagged row in one transaction, so the rows are committed together, and on a
    ''' database error they are rolled back together.
    ''' </summary>
    Private Sub SalvarEntregas()
        ' When the settings mark the history database, the whole operation is refused before any
        ' connection is touched.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        ' Built with both connection strings, but the rows are written through the DB connection
        ' and cmd passed in each call below.
        Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)


        ' The shared DB and cmd are pointed at the DB2 string and joined, so every
        ' SalvarTabelaMalote call runs on this connection.
        DB.ConnectionString = MySettingsConnectionStringDB2
        cmd.Connection = DB

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The transaction needs an open connection, hence the Open above; assigning it to cmd
            ' enlists the commands run through cmd in this transaction.
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            ' Validation runs after the transaction has begun; if it fails, Exit Sub leaves
            ' without committing, and the Finally block closes the connection.
            If ConsistenciasEntregas() = False Then Exit Sub

            ' Each call passes the same due day and login, plus the literal "E" and the row's
            ' code; calls run in the same order as the checks in ConsistenciasEntregas.
            If SalvarINTC Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "INTC", cmbExecutorINTC.Text, cmbOrigemInformacaoINTC.Text, txtDetalhamentoINTC.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarPGSN Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "PGSN", cmbExecutorPGSN.Text, cmbOrigemInformacaoPGSN.Text, txtDetalhamentoPGSN.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If


            If SalvarDASN Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "DASN", cmbExecutorDASN.Text, cmbOrigemInformacaoDASN.Text, txtDetalhamentoDASN.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarEFDC Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "EFDC", cmbExecutorEFDC.Text, cmbOrigemInformacaoEFDC.Text, txtDetalhamentoEFDC.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarEFDI Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "EFDI", cmbExecutorEFDI.Text, cmbOrigemInformacaoEFDI.Text, txtDetalhamentoEFDI.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarLRPS Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "LRPS", cmbExecutorLRPS.Text, cmbOrigemInformacaoLRPS.Text, txtDetalhamentoLRPS.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarBLCP Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "BLCP", cmbExecutorBLCP.Text, cmbOrigemInformacaoBLCP.Text, txtDetalhamentoBLCP.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarSINT Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "SINT", cmbExecutorSINT.Text, cmbOrigemInformacaoSINT.Text, txtDetalhamentoSINT.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If


            If SalvarGIA Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "GIA", cmbExecutorGIA.Text, cmbOrigemInformacaoGIA.Text, txtDetalhamentoGIA.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarDAS Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "DAS", cmbExecutorDAS.Text, cmbOrigemInformacaoDAS.Text, txtDetalhamentoDAS.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarGARE Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "GARE", cmbExecutorGARE.Text, cmbOrigemInformacaoGARE.Text, txtDetalhamentoGARE.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarDAFI Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "DAFI", cmbExecutorDAFI.Text, cmbOrigemInformacaoDAFI.Text, txtDetalhamentoDAFI.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarDFPC Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "DFPC", cmbExecutorDFPC.Text, cmbOrigemInformacaoDFPC.Text, txtDetalhamentoDFPC.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarLVM2 Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "LVM2", cmbExecutorLVM2.Text, cmbOrigemInformacaoLVM2.Text, txtDetalhamentoLVM2.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarLVM1 Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "LVM1", cmbExecutorLVM1.Text, cmbOrigemInformacaoLVM1.Text, txtDetalhamentoLVM1.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarLVM8 Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "LVM8", cmbExecutorLVM8.Text, cmbOrigemInformacaoLVM8.Text, txtDetalhamentoLVM8.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarLVM9 Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "LVM9", cmbExecutorLVM9.Text, cmbOrigemInformacaoLVM9.Text, txtDetalhamentoLVM9.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarINTF Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "INTF", cmbExecutorINTF.Text, cmbOrigemInformacaoINTF.Text, txtDetalhamentoINTF.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If

            If SalvarISS Then
                TSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "E", "ISS", cmbExecutorISS.Text, cmbOrigemInformacaoISS.Text, txtDetalhamentoISS.Text, txtDiaLimiteEntregas.Text, MySettingsUsuarioLogin)
            End If


            ' Commit happens once, after the last row, so nothing is committed unless every call
            ' returned without throwing.
            objTran.Commit()
            MsgBox("Registros Salvos Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDb.OleDbException
            ' Rollback is attempted only while the connection is still open; closing it here makes
            ' the Finally check do nothing.
            If DB.State = ConnectionState.Open Then
                objTran.Rollback()
                DB.Close()
            End If
            MsgBox("Aviso do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            ' Other exceptions only show their message; there is no explicit rollback in this
            ' branch, and the Finally block closes the connection.
            MsgBox("Erro: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs on every path, including the early Exit Sub after failed validation, so the
            ' connection is never left open by this method.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Tests the Name property of the TabControl itself against three names. Every branch, and the
    ''' case where no name matches, ends without doing anything.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged

        If TabControl.Name = "tabDocumentosExigidos" Then
            Exit Sub
        ElseIf TabControl.Name = "tabProcessos" Then
            Exit Sub
        ElseIf TabControl.Name = "tabProcessosDocumentosExigidos" Then

        End If


    End Sub

End Class
