' Loads the saved settings for each required document type into this form's controls, one document
' code at a time, through a single TSPEDMalote object built from the form's two connection
' strings. For each code, the object is first loaded with PopularTabelaMalote for CaixaEntrada and
' kind "M". Only then are its DiaLimite, Detalhamento, Executor and OrigemInformacao properties
' read, so each read reflects the code loaded just before it. That code's executor and
' information-source combo boxes are then filled and positioned on the stored values. Every code
' writes to the same deadline text box, so the value shown is the last non-blank DiaLimite met in
' the fixed order.
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

#Region "Rotinas"
    ''' <summary>
    ''' Handles eighteen document codes in a fixed order, each in its own block of calls on the one
    ''' Malote object. The order matters only for the shared deadline box. Every other control
    ''' written in a block belongs to that block's code alone.
    ''' </summary>
    Private Sub RefreshDocumentosExigidos()
        ' One instance serves every block. The properties read after each PopularTabelaMalote call
        ' are taken as belonging to the code just loaded, so those reads must stay between that
        ' load and the next one; moving a read below a later load would show another code's data.
        Dim Malote As New TORROREXFuncoes.TSPEDMalote(Me.MySettingsConnectionStringDB2, Me.MySettingsConnectionStringDB)

        ' First code. The same CaixaEntrada and "M" arguments are passed in every block; only the
        ' third argument, the code string, changes.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NFEE")
        ' The deadline is copied only when it is non-blank after trimming, so a code without one
        ' leaves an earlier code's value in place. Example: NFEE yields "10" and CTEE yields "  ",
        ' so the box still shows 10 after the CTEE block. DiaLimite must not be Nothing here,
        ' since Trim is called on it.
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        ' Unlike the deadline, the detail text is copied unconditionally, so an empty Detalhamento
        ' clears this box.
        Me.txtDetalhamentoNFEE.Text = Malote.Detalhamento
        ' Only the executor list receives TipoClienteGestaoEmalote as an extra argument; the
        ' origin list is filled from the kind and code alone.
        Malote.PopularComboExecutor(Me.cmbExecutorNFEE, "M", "NFEE", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFEE, "M", "NFEE")

        ' carregar já pronto
        Me.cmbExecutorNFEE.Text = Malote.Executor
        ' Text is assigned first, and the SelectedIndex lines below then position the list on a
        ' matching item.
        Me.cmbOrigemInformacaoNFEE.Text = Malote.OrigemInformacao
        ' ComboBox.FindString matches the start of an item case-insensitively and returns the
        ' first hit, or -1 when nothing matches. Example: stored "Cli" with items "Cliente A" and
        ' "Cliente B" selects index 0, "Cliente A". The lookup searches whatever items the
        ' PopularComboExecutor call above left in the list, so it must stay after that call.
        Me.cmbExecutorNFEE.SelectedIndex = Me.cmbExecutorNFEE.FindString(Malote.Executor)
        ' Same prefix lookup for the origin list, searching the items left by
        ' PopularComboOrigemInformacao for this code.
        Me.cmbOrigemInformacaoNFEE.SelectedIndex = Me.cmbOrigemInformacaoNFEE.FindString(Malote.OrigemInformacao)

        ' Second code. Its combos are filled from the CTEE data, and a non-blank DiaLimite here
        ' replaces the value the NFEE block put in the shared box.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "CTEE")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoCTEE.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorCTEE, "M", "CTEE", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCTEE, "M", "CTEE")

        ' carregar já pronto
        Me.cmbExecutorCTEE.Text = Malote.Executor
        Me.cmbOrigemInformacaoCTEE.Text = Malote.OrigemInformacao
        Me.cmbExecutorCTEE.SelectedIndex = Me.cmbExecutorCTEE.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoCTEE.SelectedIndex = Me.cmbOrigemInformacaoCTEE.FindString(Malote.OrigemInformacao)

        ' The code string "CTEO" feeds the controls whose names end in CTEEOS. Control suffixes do
        ' not always equal the code string, so check both when adding or renaming a block.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "CTEO")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoCTEEOS.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorCTEEOS, "M", "CTEO", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCTEEOS, "M", "CTEO")

        ' carregar já pronto
        Me.cmbExecutorCTEEOS.Text = Malote.Executor
        Me.cmbOrigemInformacaoCTEEOS.Text = Malote.OrigemInformacao
        Me.cmbExecutorCTEEOS.SelectedIndex = Me.cmbExecutorCTEEOS.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoCTEEOS.SelectedIndex = Me.cmbOrigemInformacaoCTEEOS.FindString(Malote.OrigemInformacao)

        ' For code DOC, the same load-then-read order applies. Its detail box and combos are
        ' written only from this load.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "DOC")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoDOC.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorDOC, "M", "DOC", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoDOC, "M", "DOC")

        ' carregar já pronto
        Me.cmbExecutorDOC.Text = Malote.Executor
        Me.cmbOrigemInformacaoDOC.Text = Malote.OrigemInformacao
        Me.cmbExecutorDOC.SelectedIndex = Me.cmbExecutorDOC.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoDOC.SelectedIndex = Me.cmbOrigemInformacaoDOC.FindString(Malote.OrigemInformacao)

        ' Code NFSE follows the same pattern. Any deadline it yields overrides those of the blocks
        ' above.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NFSE")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNFSE.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNFSE, "M", "NFSE", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFSE, "M", "NFSE")

        ' carregar já pronto
        Me.cmbExecutorNFSE.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFSE.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFSE.SelectedIndex = Me.cmbExecutorNFSE.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNFSE.SelectedIndex = Me.cmbOrigemInformacaoNFSE.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NFES")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNFES.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNFES, "M", "NFES", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFES, "M", "NFES")

        ' carregar já pronto
        Me.cmbExecutorNFES.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFES.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFES.SelectedIndex = Me.cmbExecutorNFES.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNFES.SelectedIndex = Me.cmbOrigemInformacaoNFES.FindString(Malote.OrigemInformacao)

        ' Code CTES: the executor list again depends on TipoClienteGestaoEmalote, so its contents
        ' can differ by client type even for the same code.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "CTES")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoCTES.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorCTES, "M", "CTES", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCTES, "M", "CTES")

        ' carregar já pronto
        Me.cmbExecutorCTES.Text = Malote.Executor
        Me.cmbOrigemInformacaoCTES.Text = Malote.OrigemInformacao
        Me.cmbExecutorCTES.SelectedIndex = Me.cmbExecutorCTES.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoCTES.SelectedIndex = Me.cmbOrigemInformacaoCTES.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "SAT")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoSAT.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorSAT, "M", "SAT", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoSAT, "M", "SAT")

        ' carregar já pronto
        Me.cmbExecutorSAT.Text = Malote.Executor
        Me.cmbOrigemInformacaoSAT.Text = Malote.OrigemInformacao
        Me.cmbExecutorSAT.SelectedIndex = Me.cmbExecutorSAT.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoSAT.SelectedIndex = Me.cmbOrigemInformacaoSAT.FindString(Malote.OrigemInformacao)


        ' Code ECF. The blank line before it carries no meaning; the block behaves exactly like
        ' its neighbours.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "ECF")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoECF.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorECF, "M", "ECF", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoECF, "M", "ECF")

        ' carregar já pronto
        Me.cmbExecutorECF.Text = Malote.Executor
        Me.cmbOrigemInformacaoECF.Text = Malote.OrigemInformacao
        Me.cmbExecutorECF.SelectedIndex = Me.cmbExecutorECF.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoECF.SelectedIndex = Me.cmbOrigemInformacaoECF.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NFC")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNFC.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNFC, "M", "NFC", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFC, "M", "NFC")

        ' carregar já pronto
        Me.cmbExecutorNFC.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFC.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFC.SelectedIndex = Me.cmbExecutorNFC.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNFC.SelectedIndex = Me.cmbOrigemInformacaoNFC.FindString(Malote.OrigemInformacao)


        ' Code NFSS: this block writes the shared deadline and the two NFSS combos.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NFSS")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Malote.PopularComboExecutor(Me.cmbExecutorNFSS, "M", "NFSS", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFSS, "M", "NFSS")

        ' carregar já pronto
        Me.cmbExecutorNFSS.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFSS.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFSS.SelectedIndex = Me.cmbExecutorNFSS.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNFSS.SelectedIndex = Me.cmbOrigemInformacaoNFSS.FindString(Malote.OrigemInformacao)

        ' Code LMC. From here on, each non-blank DiaLimite still replaces the value in the shared
        ' box.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "LMC")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoLMC.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorLMC, "M", "LMC", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoLMC, "M", "LMC")

        ' carregar já pronto
        Me.cmbExecutorLMC.Text = Malote.Executor
        Me.cmbOrigemInformacaoLMC.Text = Malote.OrigemInformacao
        Me.cmbExecutorLMC.SelectedIndex = Me.cmbExecutorLMC.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoLMC.SelectedIndex = Me.cmbOrigemInformacaoLMC.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "CDC")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoCDC.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorCDC, "M", "CDC", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCDC, "M", "CDC")

        ' carregar já pronto
        Me.cmbExecutorCDC.Text = Malote.Executor
        Me.cmbOrigemInformacaoCDC.Text = Malote.OrigemInformacao
        Me.cmbExecutorCDC.SelectedIndex = Me.cmbExecutorCDC.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoCDC.SelectedIndex = Me.cmbOrigemInformacaoCDC.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "INV")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoINV.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorINV, "M", "INV", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoINV, "M", "INV")

        ' carregar já pronto
        Me.cmbExecutorINV.Text = Malote.Executor
        Me.cmbOrigemInformacaoINV.Text = Malote.OrigemInformacao
        Me.cmbExecutorINV.SelectedIndex = Me.cmbExecutorINV.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoINV.SelectedIndex = Me.cmbOrigemInformacaoINV.FindString(Malote.OrigemInformacao)

        ' The code string "NF3E" maps to the controls ending in NF3eE. The next block does the
        ' same for "NF3S" and NF3eS.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NF3E")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNF3eE.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNF3eE, "M", "NF3E", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNF3eE, "M", "NF3E")

        ' carregar já pronto
        Me.cmbExecutorNF3eE.Text = Malote.Executor
        Me.cmbOrigemInformacaoNF3eE.Text = Malote.OrigemInformacao
        Me.cmbExecutorNF3eE.SelectedIndex = Me.cmbExecutorNF3eE.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNF3eE.SelectedIndex = Me.cmbOrigemInformacaoNF3eE.FindString(Malote.OrigemInformacao)

        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NF3S")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNF3eS.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNF3eS, "M", "NF3S", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNF3eS, "M", "NF3S")

        ' carregar já pronto
        Me.cmbExecutorNF3eS.Text = Malote.Executor
        Me.cmbOrigemInformacaoNF3eS.Text = Malote.OrigemInformacao
        Me.cmbExecutorNF3eS.SelectedIndex = Me.cmbExecutorNF3eS.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNF3eS.SelectedIndex = Me.cmbOrigemInformacaoNF3eS.FindString(Malote.OrigemInformacao)

        ' The code string "NCOE" feeds the controls ending in NFComE. The final block pairs "NCOS"
        ' with NFComS.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NCOE")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNFComE.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNFComE, "M", "NCOE", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFComE, "M", "NCOE")

        ' carregar já pronto
        Me.cmbExecutorNFComE.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFComE.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFComE.SelectedIndex = Me.cmbExecutorNFComE.FindString(Malote.Executor)
        Me.cmbOrigemInformacaoNFComE.SelectedIndex = Me.cmbOrigemInformacaoNFComE.FindString(Malote.OrigemInformacao)

        ' Last code. A non-blank DiaLimite here decides the deadline finally shown, overriding
        ' every earlier block. If it is blank, the last non-blank value from above remains.
        Malote.PopularTabelaMalote(Me.CaixaEntrada, "M", "NCOS")
        If Malote.DiaLimite.Trim.Length > 0 Then Me.txtDiaLimiteDocumentosExigidos.Text = Malote.DiaLimite
        Me.txtDetalhamentoNFComS.Text = Malote.Detalhamento
        Malote.PopularComboExecutor(Me.cmbExecutorNFComS, "M", "NCOS", Me.TipoClienteGestaoEmalote)
        Malote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoNFComS, "M", "NCOS")

        ' carregar já pronto
        Me.cmbExecutorNFComS.Text = Malote.Executor
        Me.cmbOrigemInformacaoNFComS.Text = Malote.OrigemInformacao
        Me.cmbExecutorNFComS.SelectedIndex = Me.cmbExecutorNFComS.FindString(Malote.Executor)
        ' After this line, every combo has been positioned from its own code's load. A combo whose
        ' stored value matches no item gets index -1.
        Me.cmbOrigemInformacaoNFComS.SelectedIndex = Me.cmbOrigemInformacaoNFComS.FindString(Malote.OrigemInformacao)


    End Sub

#End Region

End Class
