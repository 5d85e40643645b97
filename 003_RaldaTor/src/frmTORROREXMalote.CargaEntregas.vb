' Fills the form's delivery and signature controls from TSPEDMalote objects built from the two
' configured connection strings and the form's CaixaEntrada. RefreshEntregas walks nineteen codes
' in a fixed order. For each code, one PopularTabelaMalote call loads the values that the next
' reads of DiaLimite, Detalhamento, Executor and OrigemInformacao return, and those values go to
' that code's own text box and two combo boxes. All codes share the single deadline box
' txtDiaLimiteEntregas, so the block order decides what it finally shows. RefreshAssinatura loads
' the signature log and locks the signature group once a signature time is recorded.
Imports TORROREXFuncoes

Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every block below follows the same five steps in the same order: load the code's data, copy
    ''' a non-blank deadline, copy the detail text, fill both combo lists, then select the stored
    ''' executor and information source. To add a code, copy a whole block and keep the load call
    ''' first, because every later read in the block depends on it.
    ''' </summary>
    Private Sub RefreshEntregas()
        ' One instance serves all nineteen codes, and nothing here resets its properties between
        ' blocks, so each read returns whatever the latest PopularTabelaMalote call left there.
        Dim NovoMalote As TSPEDMalote = New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)
        ' Every load and combo call in this method passes "E" together with the code, and the code
        ' chooses which values become current.
        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "INTC")
        ' Only a non-blank deadline overwrites the shared box, so a code with no deadline leaves
        ' the previous code's value in place; if every code is blank, the box keeps whatever it
        ' held before the refresh. Trim requires DiaLimite to hold a string.
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        ' Unlike the deadline, the detail text is written unconditionally, so a blank value clears
        ' this code's box.
        txtDetalhamentoINTC.Text = NovoMalote.Detalhamento
        ' The lists must be filled before the Text and SelectedIndex lines below, because
        ' FindString only searches items already in the combo. Only the executor list receives
        ' TipoClienteGestaoEmalote.
        NovoMalote.PopularComboExecutor(cmbExecutorINTC, "E", "INTC", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoINTC, "E", "INTC")
        ' Text is set first so the stored value appears as it stands; the SelectedIndex line below
        ' may then replace it with a matching list item.
        cmbExecutorINTC.Text = NovoMalote.Executor
        cmbOrigemInformacaoINTC.Text = NovoMalote.OrigemInformacao
        ' FindString returns the index of the first item that begins with the given text, ignoring
        ' case, or -1 when no item matches, and then no item is selected. Example: with items
        ' "ANA" and "ANALISTA", an Executor of "ana" selects index 0.
        cmbExecutorINTC.SelectedIndex = cmbExecutorINTC.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoINTC.SelectedIndex = cmbOrigemInformacaoINTC.FindString(NovoMalote.OrigemInformacao)
        
        ' From here on the same object is reloaded for the next code; the blocks differ only in
        ' the code string and the controls they fill.
        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "PGSN")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoPGSN.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorPGSN, "E", "PGSN", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoPGSN, "E", "PGSN")
        cmbExecutorPGSN.Text = NovoMalote.Executor
        cmbOrigemInformacaoPGSN.Text = NovoMalote.OrigemInformacao
        cmbExecutorPGSN.SelectedIndex = cmbExecutorPGSN.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoPGSN.SelectedIndex = cmbOrigemInformacaoPGSN.FindString(NovoMalote.OrigemInformacao)

        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "DASN")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoDASN.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorDASN, "E", "DASN", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoDASN, "E", "DASN")
        cmbExecutorDASN.Text = NovoMalote.Executor
        cmbOrigemInformacaoDASN.Text = NovoMalote.OrigemInformacao
        cmbExecutorDASN.SelectedIndex = cmbExecutorDASN.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoDASN.SelectedIndex = cmbOrigemInformacaoDASN.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "BLCP")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoBLCP.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorBLCP, "E", "BLCP", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoBLCP, "E", "BLCP")
        cmbExecutorBLCP.Text = NovoMalote.Executor
        cmbOrigemInformacaoBLCP.Text = NovoMalote.OrigemInformacao
        cmbExecutorBLCP.SelectedIndex = cmbExecutorBLCP.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoBLCP.SelectedIndex = cmbOrigemInformacaoBLCP.FindString(NovoMalote.OrigemInformacao)

        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "SINT")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoSINT.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorSINT, "E", "SINT", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoSINT, "E", "SINT")
        cmbExecutorSINT.Text = NovoMalote.Executor
        cmbOrigemInformacaoSINT.Text = NovoMalote.OrigemInformacao
        cmbExecutorSINT.SelectedIndex = cmbExecutorSINT.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoSINT.SelectedIndex = cmbOrigemInformacaoSINT.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "GIA")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoGIA.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorGIA, "E", "GIA", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoGIA, "E", "GIA")
        cmbExecutorGIA.Text = NovoMalote.Executor
        cmbOrigemInformacaoGIA.Text = NovoMalote.OrigemInformacao
        cmbExecutorGIA.SelectedIndex = cmbExecutorGIA.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoGIA.SelectedIndex = cmbOrigemInformacaoGIA.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "DAS")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoDAS.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorDAS, "E", "DAS", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoDAS, "E", "DAS")
        cmbExecutorDAS.Text = NovoMalote.Executor
        cmbOrigemInformacaoDAS.Text = NovoMalote.OrigemInformacao
        cmbExecutorDAS.SelectedIndex = cmbExecutorDAS.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoDAS.SelectedIndex = cmbOrigemInformacaoDAS.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "GARE")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoGARE.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorGARE, "E", "GARE", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoGARE, "E", "GARE")
        cmbExecutorGARE.Text = NovoMalote.Executor
        cmbOrigemInformacaoGARE.Text = NovoMalote.OrigemInformacao
        cmbExecutorGARE.SelectedIndex = cmbExecutorGARE.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoGARE.SelectedIndex = cmbOrigemInformacaoGARE.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "DAFI")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoDAFI.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorDAFI, "E", "DAFI", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoDAFI, "E", "DAFI")
        cmbExecutorDAFI.Text = NovoMalote.Executor
        cmbOrigemInformacaoDAFI.Text = NovoMalote.OrigemInformacao
        cmbExecutorDAFI.SelectedIndex = cmbExecutorDAFI.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoDAFI.SelectedIndex = cmbOrigemInformacaoDAFI.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "DFPC")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoDFPC.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorDFPC, "E", "DFPC", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoDFPC, "E", "DFPC")
        cmbExecutorDFPC.Text = NovoMalote.Executor
        cmbOrigemInformacaoDFPC.Text = NovoMalote.OrigemInformacao
        cmbExecutorDFPC.SelectedIndex = cmbExecutorDFPC.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoDFPC.SelectedIndex = cmbOrigemInformacaoDFPC.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "LVM2")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoLVM2.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorLVM2, "E", "LVM2", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoLVM2, "E", "LVM2")
        cmbExecutorLVM2.Text = NovoMalote.Executor
        cmbOrigemInformacaoLVM2.Text = NovoMalote.OrigemInformacao
        cmbExecutorLVM2.SelectedIndex = cmbExecutorLVM2.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoLVM2.SelectedIndex = cmbOrigemInformacaoLVM2.FindString(NovoMalote.OrigemInformacao)

        ' LVM1 is loaded after LVM2. The order matters only for the shared deadline box, where a
        ' later non-blank deadline wins.
        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "LVM1")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoLVM1.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorLVM1, "E", "LVM1", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoLVM1, "E", "LVM1")
        cmbExecutorLVM1.Text = NovoMalote.Executor
        cmbOrigemInformacaoLVM1.Text = NovoMalote.OrigemInformacao
        cmbExecutorLVM1.SelectedIndex = cmbExecutorLVM1.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoLVM1.SelectedIndex = cmbOrigemInformacaoLVM1.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "LVM8")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoLVM8.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorLVM8, "E", "LVM8", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoLVM8, "E", "LVM8")
        cmbExecutorLVM8.Text = NovoMalote.Executor
        cmbOrigemInformacaoLVM8.Text = NovoMalote.OrigemInformacao
        cmbExecutorLVM8.SelectedIndex = cmbExecutorLVM8.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoLVM8.SelectedIndex = cmbOrigemInformacaoLVM8.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "LVM9")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoLVM9.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorLVM9, "E", "LVM9", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoLVM9, "E", "LVM9")
        cmbExecutorLVM9.Text = NovoMalote.Executor
        cmbOrigemInformacaoLVM9.Text = NovoMalote.OrigemInformacao
        cmbExecutorLVM9.SelectedIndex = cmbExecutorLVM9.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoLVM9.SelectedIndex = cmbOrigemInformacaoLVM9.FindString(NovoMalote.OrigemInformacao)

        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "INTF")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoINTF.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorINTF, "E", "INTF", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoINTF, "E", "INTF")
        cmbExecutorINTF.Text = NovoMalote.Executor
        cmbOrigemInformacaoINTF.Text = NovoMalote.OrigemInformacao
        cmbExecutorINTF.SelectedIndex = cmbExecutorINTF.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoINTF.SelectedIndex = cmbOrigemInformacaoINTF.FindString(NovoMalote.OrigemInformacao)


        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "EFDC")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoEFDC.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorEFDC, "E", "EFDC", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoEFDC, "E", "EFDC")
        cmbExecutorEFDC.Text = NovoMalote.Executor
        cmbOrigemInformacaoEFDC.Text = NovoMalote.OrigemInformacao
        cmbExecutorEFDC.SelectedIndex = cmbExecutorEFDC.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoEFDC.SelectedIndex = cmbOrigemInformacaoEFDC.FindString(NovoMalote.OrigemInformacao)

        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "LRPS")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoLRPS.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorLRPS, "E", "LRPS", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoLRPS, "E", "LRPS")
        cmbExecutorLRPS.Text = NovoMalote.Executor
        cmbOrigemInformacaoLRPS.Text = NovoMalote.OrigemInformacao
        cmbExecutorLRPS.SelectedIndex = cmbExecutorLRPS.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoLRPS.SelectedIndex = cmbOrigemInformacaoLRPS.FindString(NovoMalote.OrigemInformacao)

        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "EFDI")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoEFDI.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorEFDI, "E", "EFDI", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoEFDI, "E", "EFDI")
        cmbExecutorEFDI.Text = NovoMalote.Executor
        cmbOrigemInformacaoEFDI.Text = NovoMalote.OrigemInformacao
        cmbExecutorEFDI.SelectedIndex = cmbExecutorEFDI.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoEFDI.SelectedIndex = cmbOrigemInformacaoEFDI.FindString(NovoMalote.OrigemInformacao)

        ' ISS is the last block, so a non-blank ISS deadline is what txtDiaLimiteEntregas finally
        ' shows. Otherwise the latest earlier code with a non-blank deadline decides it. Example:
        ' if EFDI has "20" and ISS is blank, the box shows "20".
        NovoMalote.PopularTabelaMalote(CaixaEntrada, "E", "ISS")
        If NovoMalote.DiaLimite.Trim.Length > 0 Then
            txtDiaLimiteEntregas.Text = NovoMalote.DiaLimite
        End If
        txtDetalhamentoISS.Text = NovoMalote.Detalhamento
        NovoMalote.PopularComboExecutor(cmbExecutorISS, "E", "ISS", TipoClienteGestaoEmalote)
        NovoMalote.PopularComboOrigemInformacao(cmbOrigemInformacaoISS, "E", "ISS")
        cmbExecutorISS.Text = NovoMalote.Executor
        cmbOrigemInformacaoISS.Text = NovoMalote.OrigemInformacao
        cmbExecutorISS.SelectedIndex = cmbExecutorISS.FindString(NovoMalote.Executor)
        cmbOrigemInformacaoISS.SelectedIndex = cmbOrigemInformacaoISS.FindString(NovoMalote.OrigemInformacao)

    End Sub

    ''' <summary>
    ''' Loads the signature log for CaixaEntrada into a fresh TSPEDMalote, then enables or disables
    ''' grpAssinatura depending on whether a signature time exists. The result is set to True at the
    ''' start and nothing in the body changes it, so callers always get True.
    ''' </summary>
    Private Function RefreshAssinatura() As Boolean

        RefreshAssinatura = True
        ' This uses the same two connection strings as RefreshEntregas but a separate instance, so
        ' nothing loaded there carries over.
        Dim NovoMalote As TSPEDMalote = New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)

        ' BuscarLogAssinaturas must run before the two property reads below, which return what it
        ' loaded.
        NovoMalote.BuscarLogAssinaturas(CaixaEntrada)

        txtLogAssinatura.Text = NovoMalote.LogAssinatura


        ' A non-blank timestamp means a signature is already recorded, so the group and all its
        ' child controls are disabled; a blank or whitespace-only timestamp re-enables them. Trim
        ' requires DataHoraAssinatura to hold a string.
        If NovoMalote.DataHoraAssinatura.Trim.Length <> 0 Then
            grpAssinatura.Enabled = False
        Else
            grpAssinatura.Enabled = True
        End If
    End Function


End Class
