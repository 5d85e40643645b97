' Keeps each pair of Executor and OrigemInformacao combo boxes on the form consistent, matched by
' a shared suffix such as DFPC, LVM8 or GARE. Executor-side handlers move the origin combo to one
' of three places, depending on the executor's text: the 'Não se Aplica' entry, the first entry
' starting with 'Aplica', or an empty-prefix match. Origin-side handlers only push the executor
' toward 'Não se Aplica'. Every comparison upper-cases both sides, so differences in letter case
' in item text are ignored. Changes are made by assigning SelectedIndex from ComboBox.FindString,
' a case-insensitive prefix search that returns -1 when nothing matches, and that assignment can
' raise the partner combo's own handler.
Imports TORROREXFuncoes
Imports TORROREXFuncoesMalote
Imports TORROREXFuncoesGen
Imports HtmlAgilityPack

Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

#Region "Alterar status dos botões (satus)"
    ''' <summary>
    ''' The three tests split the executor text into 'Não se Aplica', any other non-empty value, and
    ''' blank, and each case sets the origin differently. Example: choosing an executor item other
    ''' than 'Não se Aplica' fails the first test and passes the second, so the origin moves to its
    ''' first item beginning with 'Aplica'.
    ''' </summary>
    Private Sub cmbExecutorDFPC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorDFPC.SelectedIndexChanged
        ' The check on the origin avoids reassigning it when it already shows 'Não se Aplica'.
        If Me.cmbExecutorDFPC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoDFPC.Text.ToUpper <> "Não se Aplica".ToUpper Then
            ' Assigning SelectedIndex here can raise cmbOrigemInformacaoDFPC_SelectedIndexChanged
            ' further down. That handler sees the executor already on 'Não se Aplica' and leaves
            ' it alone, so the exchange stops after one step.
            Me.cmbOrigemInformacaoDFPC.SelectedIndex = Me.cmbOrigemInformacaoDFPC.FindString("Não se Aplica")
        End If
        ' A real executor was chosen, so the origin is moved off 'Não se Aplica' to an applicable
        ' entry.
        If Me.cmbExecutorDFPC.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorDFPC.Text.ToUpper <> "".ToUpper Then
            ' FindString matches from the start of each item's text, so 'Não se Aplica' never
            ' matches the prefix 'Aplica'. If no item starts with 'Aplica', the result is -1 and
            ' the origin's selection is cleared.
            Me.cmbOrigemInformacaoDFPC.SelectedIndex = Me.cmbOrigemInformacaoDFPC.FindString("Aplica")
        End If
        ' A blank executor sends the origin through the same empty-prefix FindString reset that
        ' other handlers in this region use.
        If Me.cmbExecutorDFPC.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoDFPC.SelectedIndex = Me.cmbOrigemInformacaoDFPC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same three-way rule as the DFPC executor handler, applied to the LVM2 pair. Its origin-side
    ''' partner appears further down.
    ''' </summary>
    Private Sub cmbExecutorLVM2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorLVM2.SelectedIndexChanged
        If Me.cmbExecutorLVM2.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoLVM2.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoLVM2.SelectedIndex = Me.cmbOrigemInformacaoLVM2.FindString("Não se Aplica")
        End If
        If Me.cmbExecutorLVM2.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLVM2.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoLVM2.SelectedIndex = Me.cmbOrigemInformacaoLVM2.FindString("Aplica")
        End If
        If Me.cmbExecutorLVM2.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoLVM2.SelectedIndex = Me.cmbOrigemInformacaoLVM2.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same three-way rule as the DFPC executor handler, applied to the LVM1 pair.
    ''' </summary>
    Private Sub cmbExecutorLVM1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorLVM1.SelectedIndexChanged
        If Me.cmbExecutorLVM1.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoLVM1.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoLVM1.SelectedIndex = Me.cmbOrigemInformacaoLVM1.FindString("Não se Aplica")
        End If
        If Me.cmbExecutorLVM1.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLVM1.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoLVM1.SelectedIndex = Me.cmbOrigemInformacaoLVM1.FindString("Aplica")
        End If
        If Me.cmbExecutorLVM1.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoLVM1.SelectedIndex = Me.cmbOrigemInformacaoLVM1.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same three-way rule as the DFPC executor handler, applied to the LVM8 pair.
    ''' </summary>
    Private Sub cmbExecutorLVM8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorLVM8.SelectedIndexChanged
        If Me.cmbExecutorLVM8.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoLVM8.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoLVM8.SelectedIndex = Me.cmbOrigemInformacaoLVM8.FindString("Não se Aplica")
        End If
        If Me.cmbExecutorLVM8.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLVM8.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoLVM8.SelectedIndex = Me.cmbOrigemInformacaoLVM8.FindString("Aplica")
        End If
        If Me.cmbExecutorLVM8.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoLVM8.SelectedIndex = Me.cmbOrigemInformacaoLVM8.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same three-way rule as the DFPC executor handler, applied to the LVM9 pair.
    ''' </summary>
    Private Sub cmbExecutorLVM9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorLVM9.SelectedIndexChanged
        If Me.cmbExecutorLVM9.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoLVM9.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoLVM9.SelectedIndex = Me.cmbOrigemInformacaoLVM9.FindString("Não se Aplica")
        End If
        If Me.cmbExecutorLVM9.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLVM9.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoLVM9.SelectedIndex = Me.cmbOrigemInformacaoLVM9.FindString("Aplica")
        End If
        If Me.cmbExecutorLVM9.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoLVM9.SelectedIndex = Me.cmbOrigemInformacaoLVM9.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same three-way rule as the DFPC executor handler, applied to the INTF pair.
    ''' </summary>
    Private Sub cmbExecutorINTF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorINTF.SelectedIndexChanged
        If Me.cmbExecutorINTF.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoINTF.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoINTF.SelectedIndex = Me.cmbOrigemInformacaoINTF.FindString("Não se Aplica")
        End If
        If Me.cmbExecutorINTF.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorINTF.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoINTF.SelectedIndex = Me.cmbOrigemInformacaoINTF.FindString("Aplica")
        End If
        If Me.cmbExecutorINTF.Text.ToUpper = "".ToUpper Then
            Me.cmbOrigemInformacaoINTF.SelectedIndex = Me.cmbOrigemInformacaoINTF.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Origin-side rule: choosing 'Não se Aplica' as the origin forces the executor to 'Não se
    ''' Aplica' as well. Any other origin choice leaves the executor untouched, so this direction
    ''' never selects an 'Aplica' entry.
    ''' </summary>
    Private Sub cmbOrigemInformacaoINTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoINTC.SelectedIndexChanged
        ' Skipped when the executor already shows 'Não se Aplica', which avoids a redundant
        ' assignment and a needless change event.
        If Me.cmbOrigemInformacaoINTC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorINTC.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorINTC.SelectedIndex = Me.cmbExecutorINTC.FindString("Não se Aplica")
        End If
        ' This fallback runs only when the assignment above did not leave the executor showing
        ' 'Não se Aplica' and the executor still holds other non-empty text. In that case the
        ' executor gets the empty-prefix reset.
        If Me.cmbOrigemInformacaoINTC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorINTC.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorINTC.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorINTC.SelectedIndex = Me.cmbExecutorINTC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the PGSN pair: force 'Não se Aplica',
    ''' then reset as a fallback.
    ''' </summary>
    Private Sub cmbOrigemInformacaoPGSN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoPGSN.SelectedIndexChanged
        If Me.cmbOrigemInformacaoPGSN.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorPGSN.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorPGSN.SelectedIndex = Me.cmbExecutorPGSN.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoPGSN.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorPGSN.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorPGSN.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorPGSN.SelectedIndex = Me.cmbExecutorPGSN.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the DASN pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoDASN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoDASN.SelectedIndexChanged
        If Me.cmbOrigemInformacaoDASN.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDASN.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorDASN.SelectedIndex = Me.cmbExecutorDASN.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoDASN.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDASN.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorDASN.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorDASN.SelectedIndex = Me.cmbExecutorDASN.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the EFDC pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoEFDC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoEFDC.SelectedIndexChanged
        If Me.cmbOrigemInformacaoEFDC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorEFDC.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorEFDC.SelectedIndex = Me.cmbExecutorEFDC.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoEFDC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorEFDC.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorEFDC.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorEFDC.SelectedIndex = Me.cmbExecutorEFDC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the EFDI pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoEFDI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoEFDI.SelectedIndexChanged
        If Me.cmbOrigemInformacaoEFDI.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorEFDI.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorEFDI.SelectedIndex = Me.cmbExecutorEFDI.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoEFDI.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorEFDI.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorEFDI.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorEFDI.SelectedIndex = Me.cmbExecutorEFDI.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the LRPS pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLRPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoLRPS.SelectedIndexChanged
        If Me.cmbOrigemInformacaoLRPS.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLRPS.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorLRPS.SelectedIndex = Me.cmbExecutorLRPS.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoLRPS.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLRPS.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLRPS.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorLRPS.SelectedIndex = Me.cmbExecutorLRPS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the BLCP pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoBLCP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoBLCP.SelectedIndexChanged
        If Me.cmbOrigemInformacaoBLCP.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorBLCP.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorBLCP.SelectedIndex = Me.cmbExecutorBLCP.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoBLCP.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorBLCP.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorBLCP.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorBLCP.SelectedIndex = Me.cmbExecutorBLCP.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the SINT pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoSINT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoSINT.SelectedIndexChanged
        If Me.cmbOrigemInformacaoSINT.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorSINT.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorSINT.SelectedIndex = Me.cmbExecutorSINT.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoSINT.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorSINT.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorSINT.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorSINT.SelectedIndex = Me.cmbExecutorSINT.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the GIA pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoGIA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoGIA.SelectedIndexChanged
        If Me.cmbOrigemInformacaoGIA.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorGIA.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorGIA.SelectedIndex = Me.cmbExecutorGIA.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoGIA.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorGIA.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorGIA.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorGIA.SelectedIndex = Me.cmbExecutorGIA.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-step origin-side rule as INTC, applied to the DAS pair.
    ''' </summary>
    Private Sub cmbOrigemInformacaoDAS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoDAS.SelectedIndexChanged
        If Me.cmbOrigemInformacaoDAS.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDAS.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorDAS.SelectedIndex = Me.cmbExecutorDAS.FindString("Não se Aplica")
        End If
        If Me.cmbOrigemInformacaoDAS.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDAS.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorDAS.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorDAS.SelectedIndex = Me.cmbExecutorDAS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Only the forcing step of the origin-side rule. Unlike the INTC-style handlers, no
    ''' empty-prefix reset of the executor follows, so the executor keeps whatever FindString's
    ''' result gave it.
    ''' </summary>
    Private Sub cmbOrigemInformacaoGARE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoGARE.SelectedIndexChanged
        If Me.cmbOrigemInformacaoGARE.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorGARE.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorGARE.SelectedIndex = Me.cmbExecutorGARE.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Only the forcing step, as for GARE: an origin of 'Não se Aplica' drags the executor to the
    ''' same entry.
    ''' </summary>
    Private Sub cmbOrigemInformacaoDAFI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoDAFI.SelectedIndexChanged
        If Me.cmbOrigemInformacaoDAFI.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDAFI.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorDAFI.SelectedIndex = Me.cmbExecutorDAFI.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Origin-side partner of the DFPC executor handler above. When this sets the executor to 'Não
    ''' se Aplica', that handler runs, finds the origin already on 'Não se Aplica', and all three of
    ''' its tests fail, so nothing more changes.
    ''' </summary>
    Private Sub cmbOrigemInformacaoDFPC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoDFPC.SelectedIndexChanged
        If Me.cmbOrigemInformacaoDFPC.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorDFPC.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorDFPC.SelectedIndex = Me.cmbExecutorDFPC.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Forcing step only, partnering the LVM2 executor handler in the same way the DFPC pair works.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLVM2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoLVM2.SelectedIndexChanged
        If Me.cmbOrigemInformacaoLVM2.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLVM2.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorLVM2.SelectedIndex = Me.cmbExecutorLVM2.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Forcing step only, partnering the LVM1 executor handler.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLVM1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoLVM1.SelectedIndexChanged
        If Me.cmbOrigemInformacaoLVM1.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLVM1.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorLVM1.SelectedIndex = Me.cmbExecutorLVM1.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other LVM pairs, this origin handler also carries the INTC-style fallback reset
    ''' of the executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLVM8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoLVM8.SelectedIndexChanged
        If Me.cmbOrigemInformacaoLVM8.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLVM8.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorLVM8.SelectedIndex = Me.cmbExecutorLVM8.FindString("Não se Aplica")
        End If
        ' The executor is reset here only if it still shows non-empty text other than 'Não se
        ' Aplica' after the step above.
        If Me.cmbOrigemInformacaoLVM8.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLVM8.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbExecutorLVM8.Text.ToUpper <> "".ToUpper Then
            Me.cmbExecutorLVM8.SelectedIndex = Me.cmbExecutorLVM8.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Forcing step only, partnering the LVM9 executor handler.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLVM9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoLVM9.SelectedIndexChanged
        If Me.cmbOrigemInformacaoLVM9.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorLVM9.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorLVM9.SelectedIndex = Me.cmbExecutorLVM9.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Forcing step only, partnering the INTF executor handler.
    ''' </summary>
    Private Sub cmbOrigemInformacaoINTF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigemInformacaoINTF.SelectedIndexChanged
        If Me.cmbOrigemInformacaoINTF.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbExecutorINTF.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbExecutorINTF.SelectedIndex = Me.cmbExecutorINTF.FindString("Não se Aplica")
        End If
    End Sub
    ''' <summary>
    ''' Two-way rule: 'Não se Aplica' is mirrored onto the origin, and any other executor text,
    ''' blank included, resets the origin with the empty-prefix search. Unlike the DFPC-style
    ''' handlers, no 'Aplica' entry is ever chosen here.
    ''' </summary>
    Private Sub cmbExecutorCAT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorCAT.SelectedIndexChanged
        If Me.cmbExecutorCAT.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoCAT.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoCAT.SelectedIndex = Me.cmbOrigemInformacaoCAT.FindString("Não se Aplica")
        End If
        ' This test looks only at the executor, so the reset runs on every non-'Não se Aplica'
        ' change, even if the origin already holds the reset result.
        If Me.cmbExecutorCAT.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoCAT.SelectedIndex = Me.cmbOrigemInformacaoCAT.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same two-way rule as the CAT executor handler, applied to the PRD pair.
    ''' </summary>
    Private Sub cmbExecutorPRD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorPRD.SelectedIndexChanged
        If Me.cmbExecutorPRD.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoPRD.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoPRD.SelectedIndex = Me.cmbOrigemInformacaoPRD.FindString("Não se Aplica")
        End If
        ' The reset depends only on the executor's text; the origin's current value is not
        ' consulted.
        If Me.cmbExecutorPRD.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoPRD.SelectedIndex = Me.cmbOrigemInformacaoPRD.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Like CAT, except that the reset in the second branch is skipped when the origin text is
    ''' already blank.
    ''' </summary>
    Private Sub cmbExecutorUSU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorUSU.SelectedIndexChanged
        If Me.cmbExecutorUSU.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoUSU.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoUSU.SelectedIndex = Me.cmbOrigemInformacaoUSU.FindString("Não se Aplica")
        End If
        ' Example: changing the executor to any entry other than 'Não se Aplica' while the origin
        ' shows 'Não se Aplica' resets the origin. If the origin is already blank, nothing is
        ' assigned and no origin change event is raised.
        If Me.cmbExecutorUSU.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoUSU.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoUSU.SelectedIndex = Me.cmbOrigemInformacaoUSU.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the USU executor handler, applied to the MFST pair.
    ''' </summary>
    Private Sub cmbExecutorMFST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExecutorMFST.SelectedIndexChanged
        If Me.cmbExecutorMFST.Text.ToUpper = "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoMFST.Text.ToUpper <> "Não se Aplica".ToUpper Then
            Me.cmbOrigemInformacaoMFST.SelectedIndex = Me.cmbOrigemInformacaoMFST.FindString("Não se Aplica")
        End If
        ' The extra origin test keeps an already-blank origin from being assigned again.
        If Me.cmbExecutorMFST.Text.ToUpper <> "Não se Aplica".ToUpper And Me.cmbOrigemInformacaoMFST.Text.ToUpper <> "".ToUpper Then
            Me.cmbOrigemInformacaoMFST.SelectedIndex = Me.cmbOrigemInformacaoMFST.FindString("")
        End If
    End Sub

#End Region

End Class
