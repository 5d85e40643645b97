' Handles the form's "required documents" section, which validates each document type's executor,
' information origin and the shared limit day, then writes one record per type inside a single
' transaction. ConsistenciasDocumentosExigidos sets the class-level Salvar* flags and returns
' False after showing a message if any row is half filled. SalvarDocumentoExigidos opens the
' shared DB connection, starts a transaction bound to the shared cmd, runs that validation and
' only then calls TSPEDMalote.SalvarTabelaMalote for each type. The shared DB, cmd and objTran
' fields must be prepared in that order before any save call runs.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    Private Function ConsistenciasDocumentosExigidos() As Boolean
        ' The result starts as True and is set to False only at the very end, so every row is
        ' checked and all problems are reported together rather than stopping at the first one.
        ConsistenciasDocumentosExigidos = True

        ' The flags are reset on every call, so a type the user has since cleared does not keep a
        ' True left over from an earlier validation.
        SalvarNFEE = False
        SalvarCTEE = False
        SalvarDOC = False
        SalvarNFSE = False
        SalvarNFES = False
        SalvarCTES = False
        SalvarSAT = False
        SalvarECF = False
        SalvarNFC = False
        SalvarNFSS = False
        SalvarLMC = False
        SalvarCDC = False
        SalvarINV = False
        SalvarNF3eE = False
        SalvarNF3eS = False
        SalvarNFComE = False
        SalvarNFComS = False

        ' Collects one line per problem: the day message, then the label text of each incomplete
        ' document row. If it stays empty, every check passed.
        Dim Inconsistencias As String = ""

        ' Val reads only the leading number, so the whole box must also be numeric; an empty or
        ' non-numeric box is rejected here. The range is a plain 1 to 31 check, so 31 passes
        ' whatever month it is applied to.
        If Not IsNumeric(txtDiaLimiteDocumentosExigidos.Text) Or Val(txtDiaLimiteDocumentosExigidos.Text) < 1 Or Val(txtDiaLimiteDocumentosExigidos.Text) > 31 Then
            Inconsistencias &= "  Dia Limite preenchido Inválido." & vbCrLf
        End If

        ' A row counts as in use when either combo has text, which sets its flag. It is then
        ' incomplete unless both combos and the day are filled. For example, an executor chosen
        ' with an empty origin sets SalvarNFEE and adds lblNFEE's text to the list. A row with
        ' both combos empty is skipped entirely.
        If cmbExecutorNFEE.Text <> "" Or cmbOrigemInformacaoNFEE.Text <> "" Then
            SalvarNFEE = True
            ' An empty day box already added its own line above, so with an empty day each row in
            ' use is also listed here.
            If cmbExecutorNFEE.Text = "" Or cmbOrigemInformacaoNFEE.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFEE.Text & vbCrLf
            End If
        End If
        If cmbExecutorCTEE.Text <> "" Or cmbOrigemInformacaoCTEE.Text <> "" Then
            SalvarCTEE = True
            If cmbExecutorCTEE.Text = "" Or cmbOrigemInformacaoCTEE.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblCTEE.Text & vbCrLf
            End If
        End If
        If cmbExecutorDOC.Text <> "" Or cmbOrigemInformacaoDOC.Text <> "" Then
            SalvarDOC = True
            If cmbExecutorDOC.Text = "" Or cmbOrigemInformacaoDOC.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblDOC.Text & vbCrLf
            End If
        End If

        If cmbExecutorNFSE.Text <> "" Or cmbOrigemInformacaoNFSE.Text <> "" Then
            SalvarNFSE = True
            If cmbExecutorNFSE.Text = "" Or cmbOrigemInformacaoNFSE.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFSE.Text & vbCrLf
            End If
        End If
        If cmbExecutorNFES.Text <> "" Or cmbOrigemInformacaoNFES.Text <> "" Then
            SalvarNFES = True
            If cmbExecutorNFES.Text = "" Or cmbOrigemInformacaoNFES.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFES.Text & vbCrLf
            End If
        End If
        If cmbExecutorCTES.Text <> "" Or cmbOrigemInformacaoCTES.Text <> "" Then
            SalvarCTES = True
            If cmbExecutorCTES.Text = "" Or cmbOrigemInformacaoCTES.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblCTES.Text & vbCrLf
            End If
        End If
        If cmbExecutorSAT.Text <> "" Or cmbOrigemInformacaoSAT.Text <> "" Then
            SalvarSAT = True
            If cmbExecutorSAT.Text = "" Or cmbOrigemInformacaoSAT.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblSAT.Text & vbCrLf
            End If
        End If
        If cmbExecutorECF.Text <> "" Or cmbOrigemInformacaoECF.Text <> "" Then
            SalvarECF = True
            If cmbExecutorECF.Text = "" Or cmbOrigemInformacaoECF.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblECF.Text & vbCrLf
            End If
        End If
        If cmbExecutorNFC.Text <> "" Or cmbOrigemInformacaoNFC.Text <> "" Then
            SalvarNFC = True
            If cmbExecutorNFC.Text = "" Or cmbOrigemInformacaoNFC.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFC.Text & vbCrLf
            End If
        End If
        If cmbExecutorNFSS.Text <> "" Or cmbOrigemInformacaoNFSS.Text <> "" Then
            SalvarNFSS = True
            If cmbExecutorNFSS.Text = "" Or cmbOrigemInformacaoNFSS.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFSS.Text & vbCrLf
            End If
        End If
        If cmbExecutorLMC.Text <> "" Or cmbOrigemInformacaoLMC.Text <> "" Then
            SalvarLMC = True
            If cmbExecutorLMC.Text = "" Or cmbOrigemInformacaoLMC.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblLMC.Text & vbCrLf
            End If
        End If
        If cmbExecutorCDC.Text <> "" Or cmbOrigemInformacaoCDC.Text <> "" Then
            SalvarCDC = True
            If cmbExecutorCDC.Text = "" Or cmbOrigemInformacaoCDC.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblCDC.Text & vbCrLf
            End If
        End If
        If cmbExecutorINV.Text <> "" Or cmbOrigemInformacaoINV.Text <> "" Then
            SalvarINV = True
            If cmbExecutorINV.Text = "" Or cmbOrigemInformacaoINV.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblINV.Text & vbCrLf
            End If
        End If

        ' The electronic-invoice-type rows below follow the same pattern, each keyed to its own
        ' combos and label.
        If cmbExecutorNF3eE.Text <> "" Or cmbOrigemInformacaoNF3eE.Text <> "" Then
            SalvarNF3eE = True
            If cmbExecutorNF3eE.Text = "" Or cmbOrigemInformacaoNF3eE.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNF3eE.Text & vbCrLf
            End If
        End If

        If cmbExecutorNF3eS.Text <> "" Or cmbOrigemInformacaoNF3eS.Text <> "" Then
            SalvarNF3eS = True
            If cmbExecutorNF3eS.Text = "" Or cmbOrigemInformacaoNF3eS.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNF3eS.Text & vbCrLf
            End If
        End If

        If cmbExecutorNFComE.Text <> "" Or cmbOrigemInformacaoNFComE.Text <> "" Then
            SalvarNFComE = True
            If cmbExecutorNFComE.Text = "" Or cmbOrigemInformacaoNFComE.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFComE.Text & vbCrLf
            End If
        End If

        If cmbExecutorNFComS.Text <> "" Or cmbOrigemInformacaoNFComS.Text <> "" Then
            SalvarNFComS = True
            If cmbExecutorNFComS.Text = "" Or cmbOrigemInformacaoNFComS.Text = "" Or txtDiaLimiteDocumentosExigidos.Text = "" Then
                Inconsistencias &= lblNFComS.Text & vbCrLf
            End If
        End If

        ' Each entry ends in vbCrLf, and Trim strips that, so only real text counts. An entry
        ' whose label text is empty would be trimmed away and would not block the save on its own.
        If Inconsistencias.Trim.Length <> 0 Then
            MsgBox("Para Salvar os Documentos Exigidos é Obrigatório o preenchimento do Executor, Origem Informação e o Dia Limite!" & vbCrLf & _
                   "Inconsistências nos Documentos abaixo:!" & vbCrLf & _
                   Inconsistencias, _
                   MsgBoxStyle.Exclamation, "MENSAGEM")
            ConsistenciasDocumentosExigidos = False
        End If
    End Function

    Private Sub SalvarDocumentoExigidos()
        ' This guard runs before any connection is touched, so nothing is opened or locked when
        ' the historical database is active.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        ' The helper receives both connection strings, but the transaction used for saving runs on
        ' DB, pointed here at the DB2 string. Assigning cmd.Connection before opening means every
        ' later call shares this one connection.
        Dim objTSPEDMalote As New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)
        DB.ConnectionString = MySettingsConnectionStringDB2
        cmd.Connection = DB

        Try
            ' The connection is opened only when closed, so one already open is reused. OleDb
            ' refuses to run a command on a connection with a pending local transaction unless the
            ' command's Transaction is set, hence the assignment to cmd.Transaction.
            If DB.State = ConnectionState.Closed Then DB.Open()
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            ' Validation runs after the transaction has begun. On failure, Exit Sub skips the
            ' saves and commit, and the Finally block still closes the connection.
            If Not ConsistenciasDocumentosExigidos() Then
                Exit Sub
            End If

            ' Every call passes the same connection, command, CaixaEntrada, the "M" marker, the
            ' parsed day and the login user. Only the type code and that row's three fields
            ' change. The Salvar* flags set during validation are not read here, so a call is made
            ' for each type listed. Validation has already required numeric day text between 1 and
            ' 31 before CInt runs.
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFEE", cmbExecutorNFEE.Text, cmbOrigemInformacaoNFEE.Text, txtDetalhamentoNFEE.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "CTEE", cmbExecutorCTEE.Text, cmbOrigemInformacaoCTEE.Text, txtDetalhamentoCTEE.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "DOC", cmbExecutorDOC.Text, cmbOrigemInformacaoDOC.Text, txtDetalhamentoDOC.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)

            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFSE", cmbExecutorNFSE.Text, cmbOrigemInformacaoNFSE.Text, txtDetalhamentoNFSE.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFSS", cmbExecutorNFSS.Text, cmbOrigemInformacaoNFSS.Text, txtDetalhamentoNFSS.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFES", cmbExecutorNFES.Text, cmbOrigemInformacaoNFES.Text, txtDetalhamentoNFES.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "CTES", cmbExecutorCTES.Text, cmbOrigemInformacaoCTES.Text, txtDetalhamentoCTES.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "SAT", cmbExecutorSAT.Text, cmbOrigemInformacaoSAT.Text, txtDetalhamentoSAT.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "ECF", cmbExecutorECF.Text, cmbOrigemInformacaoECF.Text, txtDetalhamentoECF.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFC", cmbExecutorNFC.Text, cmbOrigemInformacaoNFC.Text, txtDetalhamentoNFC.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NFSS", cmbExecutorNFSS.Text, cmbOrigemInformacaoNFSS.Text, txtDetalhamentoNFSS.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "LMC", cmbExecutorLMC.Text, cmbOrigemInformacaoLMC.Text, txtDetalhamentoLMC.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "CDC", cmbExecutorCDC.Text, cmbOrigemInformacaoCDC.Text, txtDetalhamentoCDC.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "INV", cmbExecutorINV.Text, cmbOrigemInformacaoINV.Text, txtDetalhamentoINV.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            ' The type code passed is its own string, not the control suffix: the NF3eE controls
            ' go with "NF3E" and the NFComE/NFComS controls below go with "NCOE"/"NCOS". Any
            ' change to these codes changes what is written.
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NF3E", cmbExecutorNF3eE.Text, cmbOrigemInformacaoNF3eE.Text, txtDetalhamentoNF3eE.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NF3S", cmbExecutorNF3eS.Text, cmbOrigemInformacaoNF3eS.Text, txtDetalhamentoNF3eS.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)

            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NCOE", cmbExecutorNFComE.Text, cmbOrigemInformacaoNFComE.Text, txtDetalhamentoNFComE.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)
            objTSPEDMalote.SalvarTabelaMalote(DB, cmd, CaixaEntrada, "M", "NCOS", cmbExecutorNFComS.Text, cmbOrigemInformacaoNFComS.Text, txtDetalhamentoNFComS.Text, CInt(txtDiaLimiteDocumentosExigidos.Text), MySettingsUsuarioLogin)

            ' The commit is reached only if every save call returned without throwing, so the
            ' whole batch is committed together.
            objTran.Commit()
            MsgBox("Registros Salvos Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDbException
            ' A database error rolls back the batch only while the connection is still open, then
            ' closes it. The Finally block then finds it closed and does nothing more.
            If DB.State = ConnectionState.Open Then
                objTran.Rollback()
                DB.Close()
            End If
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex2 As Exception
            ' Other exceptions only report the message here, with no explicit rollback. The
            ' Finally block closes the connection.
            MsgBox("Erro: " & ex2.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' This runs on success, on every caught error and on the early Exit Sub, so the shared
            ' connection is never left open by this method.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
