' Signs or clears the signature of the current CaixaEntrada and keeps pairs of Executor and Origem
' combo boxes in step with each other. btnAssinar_Click runs a chain of administrator checks
' before it calls SalvarAssinatura("A"). SalvarAssinatura then builds one positional OleDb UPDATE
' on the form-level DB connection and cmd command, and always calls RefreshAssinatura afterwards.
' Each Executor handler moves its Origem box to "Não se Aplica" when the Executor becomes "Não se
' Aplica", and resets it otherwise. The Origem handlers exist only for NFEE, CTEE, DOC and NFSE,
' and push the same choice back onto the Executor.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmTORROREXMalote
    Inherits Form

    ''' <summary>
    ''' Writes or clears the signature for every TORROREXMalote row of the current CaixaEntrada. "A"
    ''' stamps the time and logs the administrator typed on the form. "L" sets the time to NULL and
    ''' logs the logged-in user. Either way a line is added to LogAssinatura.
    ''' </summary>
    Private Sub SalvarAssinatura(Acao As String)

        ' When the session points at the historical database, the method stops before any
        ' connection or command state is touched.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim objMalote As New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)

        ' DB and cmd are shared form-level objects, so the connection string and the command's
        ' connection are set again on every call rather than relied on from an earlier use.
        DB.ConnectionString = MySettingsConnectionStringDB2
        cmd.Connection = DB

        Dim strSQL As String = ""
        Try

            ' An already open connection is reused as it is; the Finally block closes it whatever
            ' happens.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim LogAssinatura As String = ""

            ' The timestamp is kept as text in year/month/day order and is bound unchanged as the
            ' parameter value. For the log it is parsed back with CDate and shown in
            ' day/month/year order. With .NET formatting, the "/" in the pattern becomes the
            ' current culture's date separator.
            Dim strDataHoraAssinatura As String = Format(Now, "yyyy/MM/dd HH:mm:ss")

            strSQL = "update TORROREXMalote "
            ' cmd is shared, so parameters left over from another command must be removed before
            ' the positional ones below are added.
            cmd.Parameters.Clear()

            ' Each branch ends its SET fragment with a comma so that the LogAssinatura assignment
            ' appended next joins the same SET list.
            If Acao = "L" Then
                strSQL &= " SET DataHoraAssinatura = NULL,"
                LogAssinatura = "Salvo novamente por Usuario: " & MySettingsUsuarioLogin &
                                               " - em: " & Format(CDate(strDataHoraAssinatura), "dd/MM/yyyy HH:mm:ss")
            ElseIf Acao = "A" Then
                ' OleDb placeholders are bound by position, not by name. The AddWithValue calls
                ' must therefore follow the order of the "?" marks: timestamp (only for "A"), then
                ' log, then CaixaEntrada. The "L" branch writes a literal NULL and adds no
                ' parameter, which leaves two parameters.
                strSQL &= " SET DataHoraAssinatura = ?,"
                cmd.Parameters.AddWithValue("@DataHoraAssinatura", strDataHoraAssinatura)
                ' The name recorded is the administrator typed on the form, not
                ' MySettingsUsuarioLogin.
                LogAssinatura = "Assinado por Usuario: " & txtUsuarioAdmin.Text.Trim() &
                                               " - em: " & Format(CDate(strDataHoraAssinatura), "dd/MM/yyyy HH:mm:ss")
            End If

            strSQL &= " LogAssinatura = ?"
            ' The new line is appended to the current text of txtLogAssinatura after a CrLf, so
            ' earlier entries are kept. If the box is empty, the stored log begins with a blank
            ' line.
            cmd.Parameters.AddWithValue("@LogAssinatura", txtLogAssinatura.Text + vbCrLf + LogAssinatura)
            ' Every TORROREXMalote row whose CaixaEntrada matches the form's CaixaEntrada is
            ' updated by this one statement.
            strSQL &= " where CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            cmd.CommandText = strSQL

            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            ' OleDbException is caught before the general Exception so that database errors get
            ' their own message prefix; neither handler rethrows.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Parameters are cleared here too, so a failed execution does not leave bound values
            ' on the shared command.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            ' RefreshAssinatura runs after success and after a caught error alike, so the form
            ' reloads from whatever the database now holds.
            Call RefreshAssinatura()
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and any failure exits. First both admin fields must be
    ''' non-blank. Then the credentials must be valid, the profile must be "5", the user must appear
    ''' in the admin list for Centralizador, and the user must confirm. Only then is the signature
    ''' written.
    ''' </summary>
    Private Sub btnAssinar_Click(sender As Object, e As EventArgs) Handles btnAssinar.Click

        If txtUsuarioAdmin.Text.Trim().Length = 0 Then
            MsgBox("Usuario Administrador Não Informado.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        ElseIf txtSenhaAdmin.Text.Trim().Length = 0 Then
            MsgBox("Senha do Usuário Administrador Não Informada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The Seguranca object is built for the logged-in user, while the credentials checked next
        ' are the administrator's from the text boxes.
        Dim objSeguranca As New TORROREXFuncoes.Seguranca(MySettingsUsuarioLogin.Trim())

        ' On a failed login this handler exits without showing a message of its own.
        If Not objSeguranca.VerificaSeLoginValido(MySettingsConnectionStringDB2, txtUsuarioAdmin.Text.Trim(), txtSenhaAdmin.Text.Trim(), False) Then
            Exit Sub
        End If


        ' The profile is compared as the string "5", so only that exact text passes.
        If objSeguranca.PerfilUsuario <> "5" Then
            MsgBox("Usuário Não é um Administrador!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim strResultado As String = ""

        Dim blnOK As Boolean = False
        Try
            ' strResultado is read afterwards as a comma-separated list of the administrator names
            ' tied to Centralizador. If the lookup throws, the handler shows the message and exits
            ' before any signature is written.
            objSeguranca.VerificarSeTemOuQuemSaoUsuarioAdmin(MySettingsConnectionStringDB2, Centralizador, strResultado)
        Catch ex As Exception
            MsgBox("Mensagem do Sistema: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Each entry is trimmed before the comparison. For example, "ana, joao ,pedro" splits into
        ' "ana", " joao ", "pedro", and the user "joao" matches at i = 1. An empty result splits
        ' into a single empty entry, which cannot match because a blank admin name was already
        ' rejected above.
        For i As Integer = 0 To strResultado.Trim().Split(",").Length - 1
            If strResultado.Trim().Split(",")(i).Trim() = txtUsuarioAdmin.Text.Trim() Then
                blnOK = True
                Exit For
            End If
        Next

        ' A user who passed the profile "5" check but is missing from this Centralizador's list is
        ' refused here.
        If Not blnOK Then
            MsgBox("Usuário é Administrador mas não das Caixas de Entrada deste Centralizador!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Answering No leaves the database untouched; only Yes reaches SalvarAssinatura.
        If MsgBox("Deseja Assinar as Informações Confirmando as Mesmas ?", vbQuestion + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' "A" selects the branch that stamps the current time and logs the administrator's name.
        Call SalvarAssinatura("A")

    End Sub

    ''' <summary>
    ''' Both comparisons upper-case each side, so the match with "Não se Aplica" ignores case. VB's
    ''' And evaluates both operands, and each is cheap here.
    ''' </summary>
    Private Sub cmbExecutorNFEE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFEE.SelectedIndexChanged
        If cmbExecutorNFEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            ' Setting SelectedIndex fires the matching Origem handler where one exists. That
            ' handler does nothing here because the Executor text is already "Não se Aplica".
            cmbOrigemInformacaoNFEE.SelectedIndex = cmbOrigemInformacaoNFEE.FindString("Não se Aplica")
        End If

        ' Any other Executor choice moves Origem to the index returned by FindString("").
        If cmbExecutorNFEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFEE.SelectedIndex = cmbOrigemInformacaoNFEE.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorCTEE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorCTEE.SelectedIndexChanged
        If cmbExecutorCTEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoCTEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoCTEE.SelectedIndex = cmbOrigemInformacaoCTEE.FindString("Não se Aplica")
        End If

        If cmbExecutorCTEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoCTEE.SelectedIndex = cmbOrigemInformacaoCTEE.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorDOC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorDOC.SelectedIndexChanged
        If cmbExecutorDOC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoDOC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoDOC.SelectedIndex = cmbOrigemInformacaoDOC.FindString("Não se Aplica")
        End If

        If cmbExecutorDOC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoDOC.SelectedIndex = cmbOrigemInformacaoDOC.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFSE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFSE.SelectedIndexChanged
        If cmbExecutorNFSE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFSE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFSE.SelectedIndex = cmbOrigemInformacaoNFSE.FindString("Não se Aplica")
        End If

        If cmbExecutorNFSE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFSE.SelectedIndex = cmbOrigemInformacaoNFSE.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFES.SelectedIndexChanged
        If cmbExecutorNFES.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFES.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFES.SelectedIndex = cmbOrigemInformacaoNFES.FindString("Não se Aplica")
        End If

        If cmbExecutorNFES.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFES.SelectedIndex = cmbOrigemInformacaoNFES.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorCTES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorCTES.SelectedIndexChanged
        If cmbExecutorCTES.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoCTES.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoCTES.SelectedIndex = cmbOrigemInformacaoCTES.FindString("Não se Aplica")
        End If

        ' Unlike the NFEE, CTEE, DOC, NFSE and NFES handlers, this one and the later SAT, ECF,
        ' NFC, NFSS, LMC, CDC and INV handlers also check that Origem's text is not empty before
        ' resetting it. The reset is therefore skipped when Origem already shows empty text.
        If cmbExecutorCTES.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoCTES.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoCTES.SelectedIndex = cmbOrigemInformacaoCTES.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorSAT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorSAT.SelectedIndexChanged
        If cmbExecutorSAT.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoSAT.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoSAT.SelectedIndex = cmbOrigemInformacaoSAT.FindString("Não se Aplica")
        End If

        If cmbExecutorSAT.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoSAT.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoSAT.SelectedIndex = cmbOrigemInformacaoSAT.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorECF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorECF.SelectedIndexChanged
        If cmbExecutorECF.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoECF.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoECF.SelectedIndex = cmbOrigemInformacaoECF.FindString("Não se Aplica")
        End If

        If cmbExecutorECF.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoECF.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoECF.SelectedIndex = cmbOrigemInformacaoECF.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFC.SelectedIndexChanged
        If cmbExecutorNFC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFC.SelectedIndex = cmbOrigemInformacaoNFC.FindString("Não se Aplica")
        End If

        If cmbExecutorNFC.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFC.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoNFC.SelectedIndex = cmbOrigemInformacaoNFC.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFSS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFSS.SelectedIndexChanged
        If cmbExecutorNFSS.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFSS.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFSS.SelectedIndex = cmbOrigemInformacaoNFSS.FindString("Não se Aplica")
        End If

        If cmbExecutorNFSS.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFSS.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoNFSS.SelectedIndex = cmbOrigemInformacaoNFSS.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorLMC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorLMC.SelectedIndexChanged
        If cmbExecutorLMC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoLMC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoLMC.SelectedIndex = cmbOrigemInformacaoLMC.FindString("Não se Aplica")
        End If

        If cmbExecutorLMC.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoLMC.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoLMC.SelectedIndex = cmbOrigemInformacaoLMC.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorCDC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorCDC.SelectedIndexChanged
        If cmbExecutorCDC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoCDC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoCDC.SelectedIndex = cmbOrigemInformacaoCDC.FindString("Não se Aplica")
        End If

        If cmbExecutorCDC.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoCDC.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoCDC.SelectedIndex = cmbOrigemInformacaoCDC.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorINV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorINV.SelectedIndexChanged
        If cmbExecutorINV.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoINV.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoINV.SelectedIndex = cmbOrigemInformacaoINV.FindString("Não se Aplica")
        End If

        If cmbExecutorINV.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbOrigemInformacaoINV.Text.ToUpper() <> "".ToUpper() Then
            cmbOrigemInformacaoINV.SelectedIndex = cmbOrigemInformacaoINV.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' The NF3e and NFCom handlers follow the NFEE form: the reset below has no check on Origem's
    ''' current text.
    ''' </summary>
    Private Sub cmbExecutorNF3eE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNF3eE.SelectedIndexChanged
        If cmbExecutorNF3eE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNF3eE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNF3eE.SelectedIndex = cmbOrigemInformacaoNF3eE.FindString("Não se Aplica")
        End If

        If cmbExecutorNF3eE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNF3eE.SelectedIndex = cmbOrigemInformacaoNF3eE.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNF3eS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNF3eS.SelectedIndexChanged
        If cmbExecutorNF3eS.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNF3eS.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNF3eS.SelectedIndex = cmbOrigemInformacaoNF3eS.FindString("Não se Aplica")
        End If

        If cmbExecutorNF3eS.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNF3eS.SelectedIndex = cmbOrigemInformacaoNF3eS.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFComE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFComE.SelectedIndexChanged
        If cmbExecutorNFComE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFComE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFComE.SelectedIndex = cmbOrigemInformacaoNFComE.FindString("Não se Aplica")
        End If

        If cmbExecutorNFComE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFComE.SelectedIndex = cmbOrigemInformacaoNFComE.FindString("")
        End If
    End Sub
    Private Sub cmbExecutorNFComS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorNFComS.SelectedIndexChanged
        If cmbExecutorNFComS.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbOrigemInformacaoNFComS.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFComS.SelectedIndex = cmbOrigemInformacaoNFComS.FindString("Não se Aplica")
        End If

        If cmbExecutorNFComS.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbOrigemInformacaoNFComS.SelectedIndex = cmbOrigemInformacaoNFComS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' This is the reverse direction of the pairing: choosing "Não se Aplica" in Origem forces the
    ''' Executor to "Não se Aplica" unless it already shows that.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFEE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFEE.SelectedIndexChanged
        If cmbOrigemInformacaoNFEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorNFEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbExecutorNFEE.SelectedIndex = cmbExecutorNFEE.FindString("Não se Aplica")
        End If
        ' This test runs after the first If and sees any Executor text that the first If just set.
        ' When FindString finds the "Não se Aplica" item, the Executor then reads "Não se Aplica"
        ' and this branch does not run.
        If cmbOrigemInformacaoNFEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorNFEE.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbExecutorNFEE.Text.ToUpper() <> "".ToUpper() Then
            cmbExecutorNFEE.SelectedIndex = cmbExecutorNFEE.FindString("")
        End If
    End Sub
    Private Sub cmbOrigemInformacaoCTEE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoCTEE.SelectedIndexChanged
        If cmbOrigemInformacaoCTEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorCTEE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbExecutorCTEE.SelectedIndex = cmbExecutorCTEE.FindString("Não se Aplica")
        End If
        If cmbOrigemInformacaoCTEE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorCTEE.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbExecutorCTEE.Text.ToUpper() <> "".ToUpper() Then
            cmbExecutorCTEE.SelectedIndex = cmbExecutorCTEE.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' This handler has the same two steps as the NFEE handler, applied to the DOC pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoDOC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoDOC.SelectedIndexChanged
        If cmbOrigemInformacaoDOC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorDOC.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbExecutorDOC.SelectedIndex = cmbExecutorDOC.FindString("Não se Aplica")
        End If
        If cmbOrigemInformacaoDOC.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorDOC.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbExecutorDOC.Text.ToUpper() <> "".ToUpper() Then
            cmbExecutorDOC.SelectedIndex = cmbExecutorDOC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' This handler has the same two steps as the NFEE handler, applied to the NFSE pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFSE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFSE.SelectedIndexChanged
        If cmbOrigemInformacaoNFSE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorNFSE.Text.ToUpper() <> "Não se Aplica".ToUpper() Then
            cmbExecutorNFSE.SelectedIndex = cmbExecutorNFSE.FindString("Não se Aplica")
        End If
        If cmbOrigemInformacaoNFSE.Text.ToUpper() = "Não se Aplica".ToUpper() And cmbExecutorNFSE.Text.ToUpper() <> "Não se Aplica".ToUpper() And cmbExecutorNFSE.Text.ToUpper() <> "".ToUpper() Then
            cmbExecutorNFSE.SelectedIndex = cmbExecutorNFSE.FindString("")
        End If
    End Sub
End Class
