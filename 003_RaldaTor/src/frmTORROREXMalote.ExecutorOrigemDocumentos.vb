' Keeps pairs of combo boxes that share a suffix, one cmbOrigemInformacao box and one cmbExecutor
' box, consistent with each other, using one SelectedIndexChanged handler per pair. For the
' suffixes NFES through NFComS, the origin box drives the executor: 'Não se Aplica' is copied
' across, and 'Aplica' moves a non-blank executor to the item FindString returns for an empty
' string. For INTC through DAFI the direction is reversed, and the executor drives the origin.
' There, 'Não se Aplica' maps to 'Não se Aplica', any other non-blank executor maps to 'Aplica',
' and a blank executor maps to the empty-string match. Every test uppercases both sides, so letter
' case is ignored, and every selection goes through ComboBox.FindString, a case-insensitive prefix
' search that returns -1, leaving no selection, when nothing matches.
Imports System.Drawing.Printing
Imports HtmlAgilityPack
Imports TORROREXFuncoes
Imports Serpro_PGMC.ClsREST
Imports System.Xml.Serialization
Imports Interfaces
Imports RalvaNia.ClasseLoteSINCO
Imports System.Web.Script.Serialization
Imports RalvaNia
Imports System.Web

Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only ever writes cmbExecutorNFES. When the origin text is neither 'Não se Aplica' nor
    ''' 'Aplica', for example blank, both tests fail and the executor keeps whatever the user chose.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFES.SelectedIndexChanged
        ' The second operand skips the assignment when the executor already reads 'Não se Aplica'.
        ' And does not short-circuit, so both Text properties are read even when the first test is
        ' false; that is harmless because they are only reads.
        If (cmbOrigemInformacaoNFES.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNFES.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            ' Assigning a different SelectedIndex raises cmbExecutorNFES's own
            ' SelectedIndexChanged event, so any handler attached to that box runs before this one
            ' continues.
            Me.cmbExecutorNFES.SelectedIndex = Me.cmbExecutorNFES.FindString("Não se Aplica")
        End If
        ' Equality is exact after uppercasing, so 'Aplica' never equals 'Não se Aplica'. The two
        ' tests are therefore mutually exclusive, and at most one assignment happens per event.
        If (cmbOrigemInformacaoNFES.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNFES.Text.ToUpper <> "".ToUpper) Then
            ' Example: the origin changes from 'Não se Aplica' to 'Aplica' while the executor
            ' still shows 'Não se Aplica'. That text is non-blank, so the executor moves to the
            ' empty-string match, and the user must pick an executor again.
            Me.cmbExecutorNFES.SelectedIndex = Me.cmbExecutorNFES.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Applies the NFES rule to the CTES pair: an inapplicable origin forces the executor to match,
    ''' and an applicable origin resets a non-blank executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoCTES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoCTES.SelectedIndexChanged
        ' Both sides pass through the same culture-sensitive ToUpper, so the test stays consistent
        ' under any current culture, including for the accented Ã and the letter i.
        If (cmbOrigemInformacaoCTES.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorCTES.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorCTES.SelectedIndex = Me.cmbExecutorCTES.FindString("Não se Aplica")
        End If
        ' Runs after the first If, but it cannot undo it: if the origin is 'Aplica', the first
        ' test was already false.
        If (cmbOrigemInformacaoCTES.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorCTES.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorCTES.SelectedIndex = Me.cmbExecutorCTES.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' Same one-way rule for the SAT pair. Only the executor box is written, and the origin is only
    ''' read.
    ''' </summary>
    Private Sub cmbOrigemInformacaoSAT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoSAT.SelectedIndexChanged
        If (cmbOrigemInformacaoSAT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorSAT.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorSAT.SelectedIndex = Me.cmbExecutorSAT.FindString("Não se Aplica")
        End If
        ' An executor that is already blank is left alone, so re-selecting 'Aplica' does not
        ' trigger a redundant assignment.
        If (cmbOrigemInformacaoSAT.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorSAT.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorSAT.SelectedIndex = Me.cmbExecutorSAT.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' ECF pair, with the same logic as NFES. Changing the origin to any item other than the two
    ''' tested texts leaves the executor untouched.
    ''' </summary>
    Private Sub cmbOrigemInformacaoECF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoECF.SelectedIndexChanged
        If (cmbOrigemInformacaoECF.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorECF.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorECF.SelectedIndex = Me.cmbExecutorECF.FindString("Não se Aplica")
        End If
        ' If the ECF executor list had no item matching the empty-string search, FindString would
        ' return -1 and the box would be left with no selection.
        If (cmbOrigemInformacaoECF.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorECF.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorECF.SelectedIndex = Me.cmbExecutorECF.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' NFC pair, origin driving executor. Selecting 'Não se Aplica' twice in a row makes the second
    ''' event a no-op because of the executor guard.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFC.SelectedIndexChanged
        If (cmbOrigemInformacaoNFC.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNFC.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorNFC.SelectedIndex = Me.cmbExecutorNFC.FindString("Não se Aplica")
        End If
        ' Resets the NFC executor only when the origin is exactly 'Aplica' once case is ignored,
        ' for example 'APLICA' or 'aplica'.
        If (cmbOrigemInformacaoNFC.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNFC.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNFC.SelectedIndex = Me.cmbExecutorNFC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' NFSS pair, driven from the origin box in the same way as the pairs above.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFSS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFSS.SelectedIndexChanged
        If (cmbOrigemInformacaoNFSS.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNFSS.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            ' FindString returns the first item whose text begins with 'Não se Aplica'. If two
            ' items share that prefix, the earlier one wins.
            Me.cmbExecutorNFSS.SelectedIndex = Me.cmbExecutorNFSS.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoNFSS.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNFSS.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNFSS.SelectedIndex = Me.cmbExecutorNFSS.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' LMC pair, origin to executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoLMC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoLMC.SelectedIndexChanged
        If (cmbOrigemInformacaoLMC.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorLMC.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorLMC.SelectedIndex = Me.cmbExecutorLMC.FindString("Não se Aplica")
        End If
        ' The inequality with an empty string means the reset happens for any executor text,
        ' including 'Não se Aplica' itself.
        If (cmbOrigemInformacaoLMC.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorLMC.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorLMC.SelectedIndex = Me.cmbExecutorLMC.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' CDC pair, following the same two-branch rule.
    ''' </summary>
    Private Sub cmbOrigemInformacaoCDC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoCDC.SelectedIndexChanged
        If (cmbOrigemInformacaoCDC.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorCDC.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorCDC.SelectedIndex = Me.cmbExecutorCDC.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoCDC.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorCDC.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorCDC.SelectedIndex = Me.cmbExecutorCDC.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' INV pair. As elsewhere, Text is compared, so the rule follows the visible text rather than
    ''' the index.
    ''' </summary>
    Private Sub cmbOrigemInformacaoINV_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoINV.SelectedIndexChanged
        If (cmbOrigemInformacaoINV.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorINV.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorINV.SelectedIndex = Me.cmbExecutorINV.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoINV.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorINV.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorINV.SelectedIndex = Me.cmbExecutorINV.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' NF3eE pair, origin to executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNF3eE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNF3eE.SelectedIndexChanged
        If (cmbOrigemInformacaoNF3eE.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNF3eE.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorNF3eE.SelectedIndex = Me.cmbExecutorNF3eE.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoNF3eE.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNF3eE.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNF3eE.SelectedIndex = Me.cmbExecutorNF3eE.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' NF3eS pair, origin to executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNF3eS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNF3eS.SelectedIndexChanged
        If (cmbOrigemInformacaoNF3eS.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNF3eS.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorNF3eS.SelectedIndex = Me.cmbExecutorNF3eS.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoNF3eS.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNF3eS.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNF3eS.SelectedIndex = Me.cmbExecutorNF3eS.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' NFComE pair, origin to executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFComE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFComE.SelectedIndexChanged
        If (cmbOrigemInformacaoNFComE.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNFComE.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorNFComE.SelectedIndex = Me.cmbExecutorNFComE.FindString("Não se Aplica")
        End If
        ' Example: origin 'Aplica' with the executor blank. The second operand is false, so
        ' nothing is assigned and no executor event is raised.
        If (cmbOrigemInformacaoNFComE.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNFComE.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNFComE.SelectedIndex = Me.cmbExecutorNFComE.FindString("")
        End If
    End Sub

    ''' <summary>
    ''' NFComS pair, the last one in which the origin drives the executor.
    ''' </summary>
    Private Sub cmbOrigemInformacaoNFComS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrigemInformacaoNFComS.SelectedIndexChanged
        If (cmbOrigemInformacaoNFComS.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbExecutorNFComS.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbExecutorNFComS.SelectedIndex = Me.cmbExecutorNFComS.FindString("Não se Aplica")
        End If
        If (cmbOrigemInformacaoNFComS.Text.ToUpper = "Aplica".ToUpper) And (cmbExecutorNFComS.Text.ToUpper <> "".ToUpper) Then
            Me.cmbExecutorNFComS.SelectedIndex = Me.cmbExecutorNFComS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' The direction is reversed from here on: the executor drives cmbOrigemInformacaoINTC. The
    ''' three executor tests are mutually exclusive and cover every possible text. At most one
    ''' assignment runs, and none runs when the executor reads 'Não se Aplica' and the origin
    ''' already agrees.
    ''' </summary>
    Private Sub cmbExecutorINTC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorINTC.SelectedIndexChanged
        If (cmbExecutorINTC.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoINTC.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoINTC.SelectedIndex = Me.cmbOrigemInformacaoINTC.FindString("Não se Aplica")
        End If
        ' Any executor other than 'Não se Aplica' or blank counts as applicable. Unlike the first
        ' branch, the current origin is not checked, so the assignment runs even when the origin
        ' already reads 'Aplica'.
        If (cmbExecutorINTC.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorINTC.Text.ToUpper <> "".ToUpper) Then
            ' Example: picking a named executor selects the first origin item beginning with
            ' 'Aplica'. The prefix search cannot land on 'Não se Aplica', because that text begins
            ' with 'Não'.
            Me.cmbOrigemInformacaoINTC.SelectedIndex = Me.cmbOrigemInformacaoINTC.FindString("Aplica")
        End If
        ' Without this branch, clearing the executor would leave the origin at its previous
        ' 'Aplica' or 'Não se Aplica'. Instead, the origin follows it to the empty-string match.
        If (cmbExecutorINTC.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoINTC.SelectedIndex = Me.cmbOrigemInformacaoINTC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' PGSN pair, using the same three-way mapping from executor to origin as INTC.
    ''' </summary>
    Private Sub cmbExecutorPGSN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorPGSN.SelectedIndexChanged
        If (cmbExecutorPGSN.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoPGSN.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoPGSN.SelectedIndex = Me.cmbOrigemInformacaoPGSN.FindString("Não se Aplica")
        End If
        ' Non-blank and not 'Não se Aplica' means the origin is set to 'Aplica' on every such
        ' change, even from one named executor to another.
        If (cmbExecutorPGSN.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorPGSN.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoPGSN.SelectedIndex = Me.cmbOrigemInformacaoPGSN.FindString("Aplica")
        End If
        If (cmbExecutorPGSN.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoPGSN.SelectedIndex = Me.cmbOrigemInformacaoPGSN.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' DASN pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorDASN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorDASN.SelectedIndexChanged
        If (cmbExecutorDASN.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoDASN.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoDASN.SelectedIndex = Me.cmbOrigemInformacaoDASN.FindString("Não se Aplica")
        End If
        If (cmbExecutorDASN.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorDASN.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoDASN.SelectedIndex = Me.cmbOrigemInformacaoDASN.FindString("Aplica")
        End If
        ' The uppercased empty string is still empty, so this test is true only for a blank
        ' executor.
        If (cmbExecutorDASN.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoDASN.SelectedIndex = Me.cmbOrigemInformacaoDASN.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' EFDC pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorEFDC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorEFDC.SelectedIndexChanged
        If (cmbExecutorEFDC.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoEFDC.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoEFDC.SelectedIndex = Me.cmbOrigemInformacaoEFDC.FindString("Não se Aplica")
        End If
        If (cmbExecutorEFDC.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorEFDC.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoEFDC.SelectedIndex = Me.cmbOrigemInformacaoEFDC.FindString("Aplica")
        End If
        If (cmbExecutorEFDC.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoEFDC.SelectedIndex = Me.cmbOrigemInformacaoEFDC.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' EFDI pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorEFDI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorEFDI.SelectedIndexChanged
        If (cmbExecutorEFDI.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoEFDI.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoEFDI.SelectedIndex = Me.cmbOrigemInformacaoEFDI.FindString("Não se Aplica")
        End If
        If (cmbExecutorEFDI.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorEFDI.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoEFDI.SelectedIndex = Me.cmbOrigemInformacaoEFDI.FindString("Aplica")
        End If
        If (cmbExecutorEFDI.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoEFDI.SelectedIndex = Me.cmbOrigemInformacaoEFDI.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' LRPS pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorLRPS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorLRPS.SelectedIndexChanged
        If (cmbExecutorLRPS.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoLRPS.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoLRPS.SelectedIndex = Me.cmbOrigemInformacaoLRPS.FindString("Não se Aplica")
        End If
        ' Example: the executor changes from 'Não se Aplica' to a named item, so the origin moves
        ' from 'Não se Aplica' to the 'Aplica' item.
        If (cmbExecutorLRPS.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorLRPS.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoLRPS.SelectedIndex = Me.cmbOrigemInformacaoLRPS.FindString("Aplica")
        End If
        If (cmbExecutorLRPS.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoLRPS.SelectedIndex = Me.cmbOrigemInformacaoLRPS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' BLCP pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorBLCP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorBLCP.SelectedIndexChanged
        If (cmbExecutorBLCP.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoBLCP.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoBLCP.SelectedIndex = Me.cmbOrigemInformacaoBLCP.FindString("Não se Aplica")
        End If
        If (cmbExecutorBLCP.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorBLCP.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoBLCP.SelectedIndex = Me.cmbOrigemInformacaoBLCP.FindString("Aplica")
        End If
        If (cmbExecutorBLCP.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoBLCP.SelectedIndex = Me.cmbOrigemInformacaoBLCP.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' SINT pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorSINT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorSINT.SelectedIndexChanged
        If (cmbExecutorSINT.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoSINT.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoSINT.SelectedIndex = Me.cmbOrigemInformacaoSINT.FindString("Não se Aplica")
        End If
        If (cmbExecutorSINT.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorSINT.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoSINT.SelectedIndex = Me.cmbOrigemInformacaoSINT.FindString("Aplica")
        End If
        If (cmbExecutorSINT.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoSINT.SelectedIndex = Me.cmbOrigemInformacaoSINT.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' GIA pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorGIA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorGIA.SelectedIndexChanged
        If (cmbExecutorGIA.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoGIA.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoGIA.SelectedIndex = Me.cmbOrigemInformacaoGIA.FindString("Não se Aplica")
        End If
        If (cmbExecutorGIA.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorGIA.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoGIA.SelectedIndex = Me.cmbOrigemInformacaoGIA.FindString("Aplica")
        End If
        If (cmbExecutorGIA.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoGIA.SelectedIndex = Me.cmbOrigemInformacaoGIA.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' DAS pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorDAS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorDAS.SelectedIndexChanged
        If (cmbExecutorDAS.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoDAS.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoDAS.SelectedIndex = Me.cmbOrigemInformacaoDAS.FindString("Não se Aplica")
        End If
        If (cmbExecutorDAS.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorDAS.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoDAS.SelectedIndex = Me.cmbOrigemInformacaoDAS.FindString("Aplica")
        End If
        If (cmbExecutorDAS.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoDAS.SelectedIndex = Me.cmbOrigemInformacaoDAS.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' GARE pair, executor to origin.
    ''' </summary>
    Private Sub cmbExecutorGARE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorGARE.SelectedIndexChanged
        If (cmbExecutorGARE.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoGARE.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoGARE.SelectedIndex = Me.cmbOrigemInformacaoGARE.FindString("Não se Aplica")
        End If
        If (cmbExecutorGARE.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorGARE.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoGARE.SelectedIndex = Me.cmbOrigemInformacaoGARE.FindString("Aplica")
        End If
        If (cmbExecutorGARE.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoGARE.SelectedIndex = Me.cmbOrigemInformacaoGARE.FindString("")
        End If
    End Sub
    ''' <summary>
    ''' DAFI pair, the last one in which the executor drives the origin.
    ''' </summary>
    Private Sub cmbExecutorDAFI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbExecutorDAFI.SelectedIndexChanged
        If (cmbExecutorDAFI.Text.ToUpper = "Não se Aplica".ToUpper) And (cmbOrigemInformacaoDAFI.Text.ToUpper <> "Não se Aplica".ToUpper) Then
            Me.cmbOrigemInformacaoDAFI.SelectedIndex = Me.cmbOrigemInformacaoDAFI.FindString("Não se Aplica")
        End If
        If (cmbExecutorDAFI.Text.ToUpper <> "Não se Aplica".ToUpper) And (cmbExecutorDAFI.Text.ToUpper <> "".ToUpper) Then
            Me.cmbOrigemInformacaoDAFI.SelectedIndex = Me.cmbOrigemInformacaoDAFI.FindString("Aplica")
        End If
        ' If the origin list has no item matching the empty-string search, FindString returns -1
        ' and the DAFI origin box ends with no selection.
        If (cmbExecutorDAFI.Text.ToUpper = "".ToUpper) Then
            Me.cmbOrigemInformacaoDAFI.SelectedIndex = Me.cmbOrigemInformacaoDAFI.FindString("")
        End If
    End Sub
End Class
