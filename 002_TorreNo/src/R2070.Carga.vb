' Loads the R2070 form and copies a stored record into its controls. On Load the form is cleared
' and every combo box is filled. The fixed header fields are set, two tab pages are taken off the
' tab control, and three panels are hidden and stacked at one spot. CarregaRegistro reads the
' record whose ID is in CarregaID through an R2070Funcoes object and writes each property into the
' matching text box, date picker or combo box. Its combo matching only finds items once the fill
' calls from Load have run. Afterwards each money box is passed through the PJ value box's
' LostFocus handler.
Imports TORROREXFuncoes


Partial Public Class R2070
    Inherits System.Windows.Forms.Form

    Private Sub R2070_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        LimpaTela()

        ' The combo fills here must happen before CarregaRegistro runs. It can only select an item
        ' that is already in a list, and otherwise leaves the combo without a match.
        PreencheComboboxcmbtpInscBenef()
        PreencheComboboxcmbIndRetif()
        Call BuscaID()
        Call PreencheComboPaises()


        PreencheComboboxindNIF()

        PreencheCombocmbtpInsc()

        PreencheComboboxindSuspExig()
        PreencheComboboxcmbindDecTerceiro()
        PreencheComboboxcmbindTpDeducao()
        PreencheComboboxcmbtpIsencao()
        PreencheComboboxindPerReferencia()


        PreencheCombotpProcRRA()
        ' One filler serves the CJ, DJ and PJ groups, so the three advogado inscription combos get
        ' the same list. CarregaRegistro matches each one separately against its own property.
        PreencheCombocmbtpInscAdvogado(cmbtpInscAdvogadoCJ)
        PreencheCombocmbtpInscAdvogado(cmbtpInscAdvogadoProcJudDJ)
        PreencheCombocmbtpInscAdvogado(cmbtpInscAdvogadoPJ)

        ' The DJ and PJ origin combos share one filler in the same way, so their item lists are
        ' identical.
        PreencheComboOrigemRecursos(cmbindOrigemRecursosDJ)
        PreencheComboOrigemRecursos(cmbindOrigemRecursosPJ)

        Call PreencheCombocmbtpRendimento()
        Call PreencheCombocmbformaTributacao()

        ' These header texts are fixed, not read from data. CarregaRegistro writes the same
        ' strings again, so a loaded record never changes them.
        txtverProc.Text = "1"
        txtprocEmi.Text = "1 - Aplicativo do contribuinte"


        txttpAmb.Text = "3 - Produção restrita - dados fictícios"
        txttpInsc.Text = "1 - CNPJ"
        ' The inscription box starts with CaixaEntrada. When a record is loaded, CarregaRegistro
        ' replaces it with the record's own nrInsc.
        txtnrInsc.Text = CaixaEntrada

        ' The two removed tab pages are no longer reachable through the tab control until
        ' something adds them back.
        Try
            TabControl1.TabPages.Remove(tbpinfoRRA)
            TabControl1.TabPages.Remove(tbpinfoProcJud)
            pnlPJ.Visible = False
            pnlPF.Visible = False
            pnlpgtoResidExt.Visible = False
            ' All three panels get the same point, (391, 83), so whichever one is made visible
            ' later shows up in the same place.
            pnlpgtoResidExt.Location = New Point(391, 83)
            pnlPJ.Location = New Point(391, 83)
            pnlPF.Location = New Point(391, 83)


        Catch ex As Exception
            ' A failure in this block is only shown in a message box. The combo fills and header
            ' texts above it have already run.
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub CarregaRegistro()

        Try


            ' The object gets both connection strings, CaixaEntrada and the ID from CarregaID
            ' before the lookup. BuscaRegistroIDR2070 is then called, and only after that call are
            ' its properties read into the form.
            Dim Obj_R2070 As New R2070Funcoes
            Obj_R2070.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            Obj_R2070.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            Obj_R2070.CaixaEntrada = CaixaEntrada
            Obj_R2070.ID = CarregaID
            Obj_R2070.BuscaRegistroIDR2070()

            ' The ID box shows CarregaID, the same value used for the lookup, not a value read
            ' back from the object.
            txtID.Text = CarregaID

            ' Each coded combo is matched on the first character of the item text only. For
            ' example, an item "1 - ..." matches a code "1". The loop does not stop at a match, so
            ' if several items start with the same character, the last one wins. If nothing
            ' matches, the previous selection stays. An empty item would make Substring throw,
            ' which ends the whole load in the Catch below.
            For i As Integer = 0 To cmbIndRetif.Items.Count - 1
                If cmbIndRetif.Items(i).Substring(0, 1) = Obj_R2070.indRetif Then
                    cmbIndRetif.SelectedIndex = i
                End If
            Next
            txtnrRecibo.Text = Obj_R2070.nrRecibo
            ' perApur is assigned to Value, so it must convert to a Date. A value that doesn't
            ' convert throws and stops the remaining fields.
            dtpperApur.Value = Obj_R2070.perApur
            txttpAmb.Text = "3 - Produção restrita - dados fictícios"
            txtprocEmi.Text = "1 - Aplicativo do contribuinte"
            txtverProc.Text = "1"
            txttpInsc.Text = "1 - CNPJ"
            txtnrInsc.Text = Obj_R2070.nrInsc
            txtcodPgto.Text = Obj_R2070.codPgto
            For i As Integer = 0 To cmbtpInscBenef.Items.Count - 1
                If cmbtpInscBenef.Items(i).Substring(0, 1) = Obj_R2070.tpInscBenef Then
                    cmbtpInscBenef.SelectedIndex = i
                End If
            Next
            txtnrInscBenef.Text = Obj_R2070.nrInscBenef
            txtnmRazaoBenef.Text = Obj_R2070.nmRazaoBenef
            ' An empty country code clears the selection instead of searching.
            If Obj_R2070.PaisResid = "" Then
                cmbPaisResid.SelectedIndex = -1
            Else
                ' The country combo is compared by SelectedValue, not by its text. The loop has to
                ' select each item in turn to read that value, so selection changes fire for each
                ' item visited. If no value matches, the last item is left selected.
                For i As Integer = 0 To cmbPaisResid.Items.Count - 1
                    cmbPaisResid.SelectedIndex = i
                    If cmbPaisResid.SelectedValue = Obj_R2070.PaisResid Then
                        cmbPaisResid.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If

            txtcodPostal.Text = Obj_R2070.codPostal
            txtdscLograd.Text = Obj_R2070.dscLograd
            txtnrLograd.Text = Obj_R2070.nrLograd
            txtcomplem.Text = Obj_R2070.complem
            txtbairro.Text = Obj_R2070.bairro
            txtcidade.Text = Obj_R2070.cidade

            For i As Integer = 0 To cmbindNIF.Items.Count - 1
                If cmbindNIF.Items(i).Substring(0, 1) = Obj_R2070.indNIF Then
                    cmbindNIF.SelectedIndex = i
                End If
            Next
            txtnifBenef.Text = Obj_R2070.nifBenef
            txtrelFontePagad.Text = Obj_R2070.relFontePagad
            ' Dates from here on are set through Text, so the picker parses the string it
            ' receives.
            dtpdtLaudo.Text = Obj_R2070.dtLaudo

            For i As Integer = 0 To cmbtpInscEstab.Items.Count - 1
                If cmbtpInscEstab.Items(i).Substring(0, 1) = Obj_R2070.tpInscEstab Then
                    cmbtpInscEstab.SelectedIndex = i
                End If
            Next
            txtnrInscEstab.Text = Obj_R2070.nrInscEstab
            dtpdtPagtoExt.Text = Obj_R2070.dtPagtoExt
            txtvlrRetExt.Text = Obj_R2070.vlrRetExt

            For i As Integer = 0 To cmbtpRendimentoExt.Items.Count - 1
                If cmbtpRendimentoExt.Items(i).Substring(0, 1) = Obj_R2070.tpRendimentoExt Then
                    cmbtpRendimentoExt.SelectedIndex = i
                End If
            Next

            For i As Integer = 0 To cmbformaTributacaoExt.Items.Count - 1
                If cmbformaTributacaoExt.Items(i).Substring(0, 1) = Obj_R2070.formaTributacaoExt Then
                    cmbformaTributacaoExt.SelectedIndex = i
                End If
            Next
            dtpdtPagtoPJ.Text = Obj_R2070.dtPagtoPJ
            txtvlrRendTributavelPJ.Text = Obj_R2070.vlrRendTributavelPJ
            txtvlrRetPJ.Text = Obj_R2070.vlrRetPJ

            dtpdtPgtoPF.Text = Obj_R2070.dtPgtoPF

            For i As Integer = 0 To cmbindSuspExigPF.Items.Count - 1
                If cmbindSuspExigPF.Items(i).Substring(0, 1) = Obj_R2070.indSuspExigPF Then
                    cmbindSuspExigPF.SelectedIndex = i
                End If
            Next
            For i As Integer = 0 To cmbindDecTerceiroPF.Items.Count - 1
                If cmbindDecTerceiroPF.Items(i).Substring(0, 1) = Obj_R2070.indDecTerceiroPF Then
                    cmbindDecTerceiroPF.SelectedIndex = i
                End If
            Next

            txtvlrRendTributavelPF.Text = Obj_R2070.vlrRendTributavelPF
            txtvlrIRFPF.Text = Obj_R2070.vlrIRFPF

            For i As Integer = 0 To cmbindTpDeducaoPF.Items.Count - 1
                If cmbindTpDeducaoPF.Items(i).Substring(0, 1) = Obj_R2070.indTpDeducaoPF Then
                    cmbindTpDeducaoPF.SelectedIndex = i
                End If
            Next
            txtvlrDeducaoPF.Text = Obj_R2070.vlrDeducaoPF

            For i As Integer = 0 To cmbtpIsencaoPF.Items.Count - 1
                If cmbtpIsencaoPF.Items(i).Substring(0, 1) = Obj_R2070.tpIsencaoPF Then
                    cmbtpIsencaoPF.SelectedIndex = i
                End If
            Next
            txtvlrIsentoPF.Text = Obj_R2070.vlrIsentoPF
            txtdescRendimentoPF.Text = Obj_R2070.descRendimentoPF

            For i As Integer = 0 To cmbindPerReferenciaPF.Items.Count - 1
                If cmbindPerReferenciaPF.Items(i).Substring(0, 1) = Obj_R2070.indPerReferenciaPF Then
                    cmbindPerReferenciaPF.SelectedIndex = i
                End If
            Next
            dtpperRefPagtoPF.Value = Obj_R2070.perRefPagtoPF

            txtvlrRendTributavelCompPF.Text = Obj_R2070.vlrRendTributavelCompPF
            txtvlrCompAnoCalendPF.Text = Obj_R2070.vlrCompAnoCalendPF
            txtvlrCompAnoAntPF.Text = Obj_R2070.vlrCompAnoAntPF

            For i As Integer = 0 To cmbtpProcRRA.Items.Count - 1
                If cmbtpProcRRA.Items(i).Substring(0, 1) = Obj_R2070.tpProcRRA Then
                    cmbtpProcRRA.SelectedIndex = i
                End If
            Next
            txtnrProcRRA.Text = Obj_R2070.nrProcRRA
            txtcodSuspRRA.Text = Obj_R2070.codSuspRRA
            txtnatRRA.Text = Obj_R2070.natRRA
            ' Val turns the stored text into a number before it is put into Value. For example,
            ' "12" becomes 12, and empty or non-numeric text becomes 0.
            txtqtdMesesRRA.Value = Val(Obj_R2070.qtdMesesRRA)


            txtvlrDespCustasCJ.Text = Obj_R2070.vlrDespCustasCJ
            txtvlrDespAdvogadosCJ.Text = Obj_R2070.vlrDespAdvogadosCJ

            For i As Integer = 0 To cmbtpInscAdvogadoCJ.Items.Count - 1
                If cmbtpInscAdvogadoCJ.Items(i).Substring(0, 1) = Obj_R2070.tpInscAdvogadoCJ Then
                    cmbtpInscAdvogadoCJ.SelectedIndex = i
                End If
            Next
            txtnrInscAdvogadoCJ.Text = Obj_R2070.nrInscAdvogadoCJ
            txtvlrAdvogadoCJ.Text = Obj_R2070.vlrAdvogadoCJ


            txtnrProcJudDJ.Text = Obj_R2070.nrProcJudDJ
            txtcodSuspJudDJ.Text = Obj_R2070.codSuspJudDJ

            For i As Integer = 0 To cmbindOrigemRecursosDJ.Items.Count - 1
                If cmbindOrigemRecursosDJ.Items(i).Substring(0, 1) = Obj_R2070.indOrigemRecursosDJ Then
                    cmbindOrigemRecursosDJ.SelectedIndex = i
                End If
            Next
            txtcnpjOrigemRecursosJudDJ.Text = Obj_R2070.cnpjOrigemRecursosJudDJ
            txtvlrDepJudicialJudDJ.Text = Obj_R2070.vlrDepJudicialJudDJ
            txtvlrDespCustasJudDJ.Text = Obj_R2070.vlrDespCustasJudDJ
            txtvlrDespAdvogadosJudDJ.Text = Obj_R2070.vlrDespAdvogadosJudDJ

            For i As Integer = 0 To cmbtpInscAdvogadoProcJudDJ.Items.Count - 1
                If cmbtpInscAdvogadoProcJudDJ.Items(i).Substring(0, 1) = Obj_R2070.tpInscAdvogadoProcJudDJ Then
                    cmbtpInscAdvogadoProcJudDJ.SelectedIndex = i
                End If
            Next
            txtnrInscAdvogadoJudDJ.Text = Obj_R2070.nrInscAdvogadoJudDJ
            txtvlrAdvogadoJudDJ.Text = Obj_R2070.vlrAdvogadoJudDJ

            txtnrProcJudPJ.Text = Obj_R2070.nrProcJudPJ
            txtcodSuspPJ.Text = Obj_R2070.codSuspPJ

            For i As Integer = 0 To cmbindOrigemRecursosPJ.Items.Count - 1
                If cmbindOrigemRecursosPJ.Items(i).Substring(0, 1) = Obj_R2070.indOrigemRecursosPJ Then
                    cmbindOrigemRecursosPJ.SelectedIndex = i
                End If
            Next
            txtcnpjOrigemRecursosPJ.Text = Obj_R2070.cnpjOrigemRecursosPJ
            txtvlrDespCustasPJ.Text = Obj_R2070.vlrDespCustasPJ
            txtvlrDespAdvogadosPJ.Text = Obj_R2070.vlrDespAdvogadosPJ

            For i As Integer = 0 To cmbtpInscAdvogadoPJ.Items.Count - 1
                If cmbtpInscAdvogadoPJ.Items(i).Substring(0, 1) = Obj_R2070.tpInscAdvogadoPJ Then
                    cmbtpInscAdvogadoPJ.SelectedIndex = i
                End If
            Next
            txtnrInscAdvogadoPJ.Text = Obj_R2070.nrInscAdvogadoPJ
            txtvlrAdvogadoPJ.Text = Obj_R2070.vlrAdvogadoPJ


            ' One handler is reused for every money box, each passed as the sender with Nothing
            ' for the event arguments. Whatever it does to its sender is applied to each box as if
            ' that box had just lost focus. txtvlrPgtoExt is run through it with whatever text it
            ' already holds.
            txtvlrRendTributavelPJ_LostFocus(txtvlrRendTributavelPJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrRetPJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrPgtoExt, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrRetExt, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrRendTributavelPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrIRFPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDeducaoPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrIsentoPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrRendTributavelCompPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrCompAnoCalendPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrCompAnoAntPF, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespCustasCJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespAdvogadosCJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrAdvogadoCJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDepJudicialJudDJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespCustasJudDJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespAdvogadosJudDJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrAdvogadoJudDJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespCustasPJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrDespAdvogadosPJ, Nothing)
            txtvlrRendTributavelPJ_LostFocus(txtvlrAdvogadoPJ, Nothing)

            ' NumDocNFS is set after the LostFocus pass, so the handler never touches it.
            txtNumDocNFS.Text = Obj_R2070.NumDocNFS

        Catch ex As Exception
            ' Any failure stops the copy at that field. Fields set before it keep their new
            ' values, and the rest keep what they held before.
            MsgBox(ex.Message)

        End Try
    End Sub

End Class
