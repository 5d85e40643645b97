' Keeps pairs of executor and information-origin combo boxes consistent, one pair per suffix
' (RPRD, SPK, EMLT, GCD, CIAP, CAT, PRD, USU, MFST), and wires three save buttons. When a box
' changes, its handler compares texts against "Não se Aplica" without regard to case and moves the
' partner box with FindString. FindString is a case-insensitive prefix search, and its -1 result
' clears the selection. Assigning SelectedIndex raises the partner's own handler, so a change can
' bounce back once. For the "Não se Aplica" rule, that second pass finds both boxes already at
' that value and changes nothing. Each save button shows a warning, calls its save routine, then
' calls SalvarAssinatura("L").
Imports System.Windows.Forms
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Choosing "Não se Aplica" as executor selects the same entry in the origin box. Any other
    ''' executor value resets the origin to whatever FindString("") selects, but only when the
    ''' origin text is not already empty. The Text tests compare whole strings after ToUpper on both
    ''' sides, unlike FindString's prefix match.
    ''' </summary>
    Private Sub cmbExecutorRPRD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorRPRD.SelectedIndexChanged
        If (cmbExecutorRPRD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoRPRD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoRPRD.SelectedIndex = Me.cmbOrigemInformacaoRPRD.FindString("Não se Aplica")
        End If
        ' This runs after the first If may already have moved the origin box and run its handler.
        ' By then the executor text is "Não se Aplica", so this test is false and the two branches
        ' never both fire.
        If (cmbExecutorRPRD.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbOrigemInformacaoRPRD.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoRPRD.SelectedIndex = Me.cmbOrigemInformacaoRPRD.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' The SPK rule has three cases. "Não se Aplica" is mirrored to the origin. Any other non-empty
    ''' executor selects the origin's first entry beginning with "Aplica", which "Não se Aplica"
    ''' itself does not match. An empty executor resets the origin with FindString("").
    ''' </summary>
    Private Sub cmbExecutorSPK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorSPK.SelectedIndexChanged
        If (cmbExecutorSPK.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoSPK.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoSPK.SelectedIndex = Me.cmbOrigemInformacaoSPK.FindString("Não se Aplica")
        End If
        ' Unlike the RPRD rule, this test looks at the executor's own text, so an empty executor
        ' is left to the next If.
        If (cmbExecutorSPK.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorSPK.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoSPK.SelectedIndex = Me.cmbOrigemInformacaoSPK.FindString("Aplica")
        End If
        If (cmbExecutorSPK.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoSPK.SelectedIndex = Me.cmbOrigemInformacaoSPK.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two rules as the RPRD executor handler, applied to the EMLT boxes.
    ''' </summary>
    Private Sub cmbExecutorEMLT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorEMLT.SelectedIndexChanged
        If (cmbExecutorEMLT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoEMLT.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoEMLT.SelectedIndex = Me.cmbOrigemInformacaoEMLT.FindString("Não se Aplica")
        End If
        If (cmbExecutorEMLT.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbOrigemInformacaoEMLT.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoEMLT.SelectedIndex = Me.cmbOrigemInformacaoEMLT.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Any executor value other than "Não se Aplica", including an empty one, moves the origin to
    ''' its first entry beginning with "Aplica". The origin's current text is not checked here.
    ''' </summary>
    Private Sub cmbExecutorGCD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorGCD.SelectedIndexChanged
        If (cmbExecutorGCD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoGCD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoGCD.SelectedIndex = Me.cmbOrigemInformacaoGCD.FindString("Não se Aplica")
        End If
        If (cmbExecutorGCD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoGCD.SelectedIndex = Me.cmbOrigemInformacaoGCD.FindString("Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Works like the GCD rule, except the "Aplica" entry is chosen only while the origin text is
    ''' non-empty. A blank origin therefore stays blank when the executor takes an ordinary value.
    ''' </summary>
    Private Sub cmbExecutorCIAP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorCIAP.SelectedIndexChanged
        If (cmbExecutorCIAP.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoCIAP.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoCIAP.SelectedIndex = Me.cmbOrigemInformacaoCIAP.FindString("Não se Aplica")
        End If
        If (cmbExecutorCIAP.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbOrigemInformacaoCIAP.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoCIAP.SelectedIndex = Me.cmbOrigemInformacaoCIAP.FindString("Aplica")
        End If
    End Sub


    ''' <summary>
    ''' An origin of "Não se Aplica" pushes the executor to the same entry, unless the executor
    ''' already shows it. Other origin values leave the executor untouched.
    ''' </summary>
    Private Sub cmbOrigemInformacaoCAT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoCAT.SelectedIndexChanged
        If (cmbOrigemInformacaoCAT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorCAT.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorCAT.SelectedIndex = Me.cmbExecutorCAT.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoCAT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorCAT.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorCAT.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorCAT.SelectedIndex = Me.cmbExecutorCAT.FindString("")
        End If

    End Sub

    ''' <summary>
    ''' Same origin-to-executor rule as the CAT pair. The USU, MFST and EMLT origin handlers below
    ''' repeat it for their own boxes.
    ''' </summary>
    Private Sub cmbOrigemInformacaoPRD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoPRD.SelectedIndexChanged
        If (cmbOrigemInformacaoPRD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorPRD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorPRD.SelectedIndex = Me.cmbExecutorPRD.FindString("Não se Aplica")
        End If


        If (cmbOrigemInformacaoPRD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorPRD.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorPRD.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorPRD.SelectedIndex = Me.cmbExecutorPRD.FindString("")
        End If

    End Sub

    Private Sub cmbOrigemInformacaoUSU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoUSU.SelectedIndexChanged
        If (cmbOrigemInformacaoUSU.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorUSU.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorUSU.SelectedIndex = Me.cmbExecutorUSU.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoUSU.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorUSU.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorUSU.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorUSU.SelectedIndex = Me.cmbExecutorUSU.FindString("")
        End If
    End Sub

    Private Sub cmbOrigemInformacaoMFST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoMFST.SelectedIndexChanged
        If (cmbOrigemInformacaoMFST.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorMFST.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorMFST.SelectedIndex = Me.cmbExecutorMFST.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoMFST.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorMFST.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorMFST.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorMFST.SelectedIndex = Me.cmbExecutorMFST.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' This is the reverse of the RPRD executor rule.
    ''' </summary>
    Private Sub cmbOrigemInformacaoRPRD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoRPRD.SelectedIndexChanged
        If (cmbOrigemInformacaoRPRD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorRPRD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorRPRD.SelectedIndex = Me.cmbExecutorRPRD.FindString("Não se Aplica")
        End If
        ' The test is an exact, case-insensitive match on the whole text "Aplica", not a prefix
        ' match. When it matches and the executor is non-empty, the executor is reset via
        ' FindString("").
        If (cmbOrigemInformacaoRPRD.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorRPRD.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorRPRD.SelectedIndex = Me.cmbExecutorRPRD.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the SPK executor handler in reverse. Example: choosing "Não se Aplica" here selects
    ''' it in the executor. The executor handler then sees both boxes at "Não se Aplica", and none
    ''' of its three tests fires.
    ''' </summary>
    Private Sub cmbOrigemInformacaoSPK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoSPK.SelectedIndexChanged
        If (cmbOrigemInformacaoSPK.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorSPK.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorSPK.SelectedIndex = Me.cmbExecutorSPK.FindString("Não se Aplica")
        End If
        ' Any non-empty origin other than "Não se Aplica" selects the executor's first entry
        ' starting with "Aplica". That executor change runs the executor handler, which points the
        ' origin back at its own first "Aplica" entry.
        If (cmbOrigemInformacaoSPK.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbOrigemInformacaoSPK.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorSPK.SelectedIndex = Me.cmbExecutorSPK.FindString("Aplica")
        End If
        ' A blank origin resets the executor with FindString(""). The executor handler then
        ' applies its own empty-value case to the origin.
        If (cmbOrigemInformacaoSPK.Text.ToUpper = "".ToUpper) Then
            Me.cmbExecutorSPK.SelectedIndex = Me.cmbExecutorSPK.FindString("")
        End If
    End Sub

    Private Sub cmbOrigemInformacaoEMLT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoEMLT.SelectedIndexChanged
        If (cmbOrigemInformacaoEMLT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorEMLT.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorEMLT.SelectedIndex = Me.cmbExecutorEMLT.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoEMLT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorEMLT.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorEMLT.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorEMLT.SelectedIndex = Me.cmbExecutorEMLT.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Only the "Não se Aplica" choice is pushed from the GCD origin to the executor. Other origin
    ''' choices leave the executor as it is.
    ''' </summary>
    Private Sub cmbOrigemInformacaoGCD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoGCD.SelectedIndexChanged
        If (cmbOrigemInformacaoGCD.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorGCD.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorGCD.SelectedIndex = Me.cmbExecutorGCD.FindString("Não se Aplica")
        End If
    End Sub

    ''' <summary>
    ''' As with GCD, only "Não se Aplica" propagates from the CIAP origin to its executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoCIAP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoCIAP.SelectedIndexChanged
        If (cmbOrigemInformacaoCIAP.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorCIAP.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorCIAP.SelectedIndex = Me.cmbExecutorCIAP.FindString("Não se Aplica")
        End If
    End Sub

    ''' <summary>
    ''' MsgBox with only an Exclamation style offers just an OK button, so the warning cannot cancel
    ''' the save. It blocks until dismissed, then SalvarDocumentoExigidos runs before
    ''' SalvarAssinatura("L").
    ''' </summary>
    Private Sub BtnSalvarDocumentosExigidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalvarDocumentosExigidos.Click

        MsgBox("ATENÇÃO: Ao Salvar os registros será necessário efetuar novamente a Assinatura Eletrônica para Confirmar estas Configurações!", MsgBoxStyle.Exclamation, "MENSAGEM")
        SalvarDocumentoExigidos()
        SalvarAssinatura("L")

    End Sub

    ''' <summary>
    ''' Same sequence as the documents button: blocking warning, then SalvarProcessos, then
    ''' SalvarAssinatura("L").
    ''' </summary>
    Private Sub btnSalvaProcessos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaProcessos.Click

        MsgBox("ATENÇÃO: Ao Salvar os registros será necessário efetuar novamente a Assinatura Eletrônica para Confirmar estas Configurações!", MsgBoxStyle.Exclamation, "MENSAGEM")
        SalvarProcessos()
        SalvarAssinatura("L")

    End Sub

    ''' <summary>
    ''' Same sequence again for deliveries: the warning, SalvarEntregas, then SalvarAssinatura("L").
    ''' </summary>
    Private Sub BtnSalvarEntregas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalvarEntregas.Click

        MsgBox("ATENÇÃO: Ao Salvar os registros será necessário efetuar novamente a Assinatura Eletrônica para Confirmar estas Configurações!", MsgBoxStyle.Exclamation, "MENSAGEM")
        SalvarEntregas()
        SalvarAssinatura("L")

    End Sub

End Class
