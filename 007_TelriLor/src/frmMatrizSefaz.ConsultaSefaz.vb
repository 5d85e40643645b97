' Lets a user open the grid's current row in a modal frmMatrizConsultaSefaz dialog and copies the
' dialog's field values back into that row when the dialog closes. The double-click handler first
' checks pesquisasefaz and proceeds only when it is "0". It then seeds a few key cells into the
' dialog and blocks on ShowDialog. Next it overwrites well over a hundred named cells of the
' current row with the dialog's control texts. Finally the dialog's save flag decides whether the
' add, edit and delete buttons are turned off and save turned on, and a Finally block restores the
' cursor and disposes the dialog.
Imports TORROREXFuncoes.Funcoes

Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

#Region "DataGridView1_CellDoubleClick"
    ''' <summary>
    ''' Runs on any double-click in the grid and does all its work synchronously on the UI thread,
    ''' in a fixed order. It seeds the dialog from the current row, shows the dialog modally, copies
    ''' the dialog's controls back cell by cell, and then adjusts the buttons. The only state it
    ''' changes is the current row's cells and the four buttons. The row's cells are changed in
    ''' memory only; nothing here writes them elsewhere.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Captured once so that all seven seeding reads address the same row index. It is used
        ' only for those reads.
        Dim linha As Integer
        ' A new dialog instance is created on every double-click and disposed before the handler
        ' returns, so the dialog's controls start from their initial state each time it is opened.
        Dim objfrmMatrizConsultaSefaz As frmMatrizConsultaSefaz
        ' Only the exact string "0" opens the dialog. Any other value, including Nothing (which
        ' Visual Basic compares as an empty string), takes the Else branch and returns without
        ' touching the cursor, the grid or the buttons. For example, "0" opens the dialog, while
        ' "1" or "" does nothing.
        If pesquisasefaz = "0" Then
            ' The row to seed is taken from CurrentRow, not from e.RowIndex, and the write-back
            ' below targets the same row. With no current row, the read throws before the dialog
            ' opens. The handler does not check
            ' e.RowIndex, so double-clicking a header cell (index -1) still opens the dialog for
            ' the current row.
            linha = DataGridView1.CurrentRow.Index
            ' The dialog is constructed before the wait cursor is set and before the Try. If the
            ' constructor throws, the cursor is still the default and there is no dialog for the
            ' Finally to dispose.
            objfrmMatrizConsultaSefaz = New frmMatrizConsultaSefaz()
            ' The wait cursor is set on this form only. It stays through the seeding, the modal
            ' dialog and the copy-back, and the Finally below restores it even when any of those
            ' steps throws.
            DirectCast(Me, Form).Cursor = Cursors.WaitCursor
            ' The Try starts only after both the wait cursor and the dialog exist, so its Finally
            ' can undo both.
            Try
            ' DoEvents pumps the message queue so the cursor change is painted before the cell
            ' reads start. Any other queued input also runs at this point, before the dialog is
            ' shown.
            Application.DoEvents()

            ' Each seed read does Value.ToString().Trim(). A DBNull cell becomes "", and leading
            ' or trailing spaces are dropped, so " 1234 " reaches the dialog as "1234". A cell
            ' whose Value is Nothing throws a NullReferenceException, which skips the dialog and
            ' goes straight to the Finally.
            objfrmMatrizConsultaSefaz.lblProduto.Text = DataGridView1.Rows(linha).Cells("Produto").Value.ToString().Trim()
            ' UF is passed to the combo box through its Text property, and the same Text is read
            ' back after the dialog. The round trip therefore works on the displayed string, not
            ' on a selected index.
            objfrmMatrizConsultaSefaz.cmbuf.Text = DataGridView1.Rows(linha).Cells("UF").Value.ToString().Trim()
            ' The editable start date is seeded from VigenciaInicio, while VigenciaInicioPK feeds
            ' the revision label instead. The two columns can hold different values and go to
            ' different controls.
            objfrmMatrizConsultaSefaz.txtDataVigenciaInicio.Text = DataGridView1.Rows(linha).Cells("VigenciaInicio").Value.ToString().Trim()
            ' This only sets the label's starting value. The button check after the dialog reads
            ' the label again, so whatever the dialog leaves in it decides the outcome.
            objfrmMatrizConsultaSefaz.lblFlagSalvar.Text = DataGridView1.Rows(linha).Cells("FlagSalvar").Value.ToString().Trim()
            ' lblDataHoraRevisaoIntegral is seeded here but is not read back anywhere in this
            ' handler.
            objfrmMatrizConsultaSefaz.lblDataHoraRevisaoIntegral.Text = DataGridView1.Rows(linha).Cells("VigenciaInicioPK").Value.ToString().Trim()
            ' Of all the cells written back after the dialog, only six are seeded: Produto, UF,
            ' VigenciaInicio, FlagSalvar, OBS and ICMSAliqEfetiva. Every other column receives
            ' whatever the dialog's controls hold when it closes.
            objfrmMatrizConsultaSefaz.txtobs.Text = DataGridView1.Rows(linha).Cells("OBS").Value.ToString().Trim()
            objfrmMatrizConsultaSefaz.txtICMSAliqEfetiva.Text = DataGridView1.Rows(linha).Cells("ICMSAliqEfetiva").Value.ToString().Trim()
            ' ShowDialog blocks until the dialog closes. Its DialogResult is not examined, so the
            ' copy-back below runs the same way however the dialog was closed.
            objfrmMatrizConsultaSefaz.ShowDialog()
            ' Seeded cells make a trimmed round trip. If the user changes nothing, a Produto of "
            ' 1234 " comes back as "1234", so the cell can differ from its original value after a
            ' plain open and close.
            DataGridView1.CurrentRow.Cells("Produto").Value = objfrmMatrizConsultaSefaz.lblProduto.Text
            DataGridView1.CurrentRow.Cells("UF").Value = objfrmMatrizConsultaSefaz.cmbuf.Text
            ' VigenciaInicioPK is not written back: it keeps the stored start date that the save
            ' uses as the key, while the dialog's revision label ends up holding DataHoraAlteracao.
            ' FlagSalvar is copied back before the check at the end, so the row keeps the same
            ' flag that decides the button state.
            DataGridView1.CurrentRow.Cells("FlagSalvar").Value = objfrmMatrizConsultaSefaz.lblFlagSalvar.Text
            ' Both date cells receive the text boxes' strings as they stand, not parsed date
            ' values. Whatever text the box shows when the dialog closes is what the cell holds.
            DataGridView1.CurrentRow.Cells("VigenciaInicio").Value = objfrmMatrizConsultaSefaz.txtDataVigenciaInicio.Text
            ' VigenciaFinal was not seeded, so its value comes entirely from the dialog's own
            ' control. The same is true of every later cell in the copy-back.
            DataGridView1.CurrentRow.Cells("VigenciaFinal").Value = objfrmMatrizConsultaSefaz.txtVigenciaFinal.Text
            ' Only the seeding trims. OBS is copied back exactly as the text box holds it, so
            ' trailing spaces typed by the user are kept.
            DataGridView1.CurrentRow.Cells("OBS").Value = objfrmMatrizConsultaSefaz.txtobs.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqEfetiva").Value = objfrmMatrizConsultaSefaz.txtICMSAliqEfetiva.Text
            ' From here on, each assignment copies one control's Text into one named cell. A
            ' TextBox's Text is never Nothing, so an empty box sets the cell to "" rather than
            ' DBNull, and a cell that was DBNull before the dialog leaves as an empty string.
            ' Every column name must exist in DataGridView1, otherwise the indexer throws. In that
            ' case the cells already written stay changed and the rest keep their old values.
            DataGridView1.CurrentRow.Cells("SaidaCSTInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaidaInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaidaInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqConfaz").Value = objfrmMatrizConsultaSefaz.txtICMSAliqConfaz.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaidaInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaidaInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSConfaz").Value = objfrmMatrizConsultaSefaz.txtLeiICMSConfaz.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpeInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpeInterEst.Text
            ' The six numbered pairs are written as adjacent cells, with pair n going to
            ' ICMSReducOpeInterAliqn and ICMSReducOpeInterReducn. Adding a pair needs both a grid
            ' column and a dialog control with the matching number.
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq1").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq1.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc1").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc1.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq2").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq2.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc2").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc2.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq3").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq3.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc3").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc3.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq4").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq4.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc4").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc4.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq5").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq5.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc5").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc5.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAliq6").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAliq6.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterReduc6").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterReduc6.Text
            DataGridView1.CurrentRow.Cells("IVAConfaz").Value = objfrmMatrizConsultaSefaz.txtIVAConfaz.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoConfaz").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoConfaz.Text
            DataGridView1.CurrentRow.Cells("CreditoOutorgado").Value = objfrmMatrizConsultaSefaz.txtCreditoOutorgado.Text
            DataGridView1.CurrentRow.Cells("ArtigoCreditoOutorgado").Value = objfrmMatrizConsultaSefaz.txtArtigoCreditoOutorgado.Text
            DataGridView1.CurrentRow.Cells("CEST").Value = objfrmMatrizConsultaSefaz.txtCEST.Text
            ' The suffix-0 block starts here. The suffix-2 block and the suffix-less block further
            ' down copy the same twelve column kinds in the same order, so a column missing from
            ' one block shows up against the other two.
            DataGridView1.CurrentRow.Cells("SaidaCST0").Value = objfrmMatrizConsultaSefaz.txtSaidaCST0.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida0").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida0.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF0").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF0.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliq0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliq0.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCP0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCP0.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducao0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducao0.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEsp0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEsp0.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqECF0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqECF0.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspSaida0").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspSaida0.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCP0").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCP0.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMS0").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMS0.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaida0").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaida0.Text
            ' Column names and control names do not always share a spelling. IVAOpeInt is filled
            ' from txtIVAOpenInt, and LeiICMSOpetIntFCP, below, is filled from
            ' txtLeiICMSOpenIntFCP. A rename on either side must follow the exact string in the
            ' line concerned, not the pattern of its neighbours.
            DataGridView1.CurrentRow.Cells("IVAOpeInt").Value = objfrmMatrizConsultaSefaz.txtIVAOpenInt.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeInt").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeInt.Text
            DataGridView1.CurrentRow.Cells("IVAAjustado").Value = objfrmMatrizConsultaSefaz.txtIVAAjustado.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoImp").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoImp.Text
            DataGridView1.CurrentRow.Cells("Artigo").Value = objfrmMatrizConsultaSefaz.txtArtigo.Text
            DataGridView1.CurrentRow.Cells("CSTInd").Value = objfrmMatrizConsultaSefaz.txtCSTInd.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaInd").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaInd.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeInt").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeInt.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCP").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCP.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInt").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInt.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaInd").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaInd.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqFinalOpeInt").Value = objfrmMatrizConsultaSefaz.txtICMSAliqFinalOpeInt.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaInd").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaInd.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCP").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpenIntFCP.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetInt").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetInt.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaInd").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaInd.Text
            ' The suffix-2 block repeats the suffix-0 block column for column, twelve cells in the
            ' same order.
            DataGridView1.CurrentRow.Cells("SaidaCST2").Value = objfrmMatrizConsultaSefaz.txtSaidaCST2.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida2").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida2.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF2").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF2.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliq2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliq2.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCP2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCP2.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducao2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducao2.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEsp2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEsp2.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqECF2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqECF2.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspSaida2").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspSaida2.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCP2").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCP2.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMS2").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMS2.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaida2").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaida2.Text
            ' The Atc group repeats the Ind group column for column with an Atc suffix. The Var
            ' group after the suffix-less block does the same with Var, and each of the three
            ' groups holds sixteen cells.
            DataGridView1.CurrentRow.Cells("IVAOpeIntAtc").Value = objfrmMatrizConsultaSefaz.txtIVAOpeIntAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeIntAtc").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeIntAtc.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoAtc").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoAtc.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoImpAtc").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoImpAtc.Text
            DataGridView1.CurrentRow.Cells("ArtigoAtc").Value = objfrmMatrizConsultaSefaz.txtArtigoAtc.Text
            DataGridView1.CurrentRow.Cells("CSTAtc").Value = objfrmMatrizConsultaSefaz.txtCSTAtc.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaAtc").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntAtc").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCPAtc").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCPAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeIntAtc").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeIntAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaAtc").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaAtc.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqFinalOpeIntAtc").Value = objfrmMatrizConsultaSefaz.txtICMSAliqFinalOpeIntAtc.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaAtc").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaAtc.Text
            ' The cell key here is LeiICMSOpetIntFCPAtc, while the control is
            ' txtLeiICMSOpeIntFCPAtc. The grid column must carry the key exactly as written.
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCPAtc").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpeIntFCPAtc.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntAtc").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntAtc.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaAtc").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaAtc.Text

            ' The suffix-less block uses the bare stems, such as SaidaCST and SaidaICMSAliq. The
            ' InterEst and _cBenef columns share these stems but each has its own separate write
            ' further down.
            DataGridView1.CurrentRow.Cells("SaidaCST").Value = objfrmMatrizConsultaSefaz.txtSaidaCST.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliq").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliq.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCP").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCP.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducao").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducao.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEsp").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEsp.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqECF").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqECF.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspSaida").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspSaida.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCP").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCP.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMS").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMS.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaida").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaida.Text
            ' The three RE cells exist only beside the suffix-less block. Neither suffix 0 nor
            ' suffix 2 has a counterpart, and the InterEst RE cells are written after the InterEst
            ' Var group.
            DataGridView1.CurrentRow.Cells("SaidaCSTRE").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTRE.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqECFRE").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqECFRE.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSRE").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSRE.Text

            DataGridView1.CurrentRow.Cells("IVAOpeIntVar").Value = objfrmMatrizConsultaSefaz.txtIVAOpeIntVar.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeIntVar").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeIntVar.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoVar").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoVar.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoImpVar").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoImpVar.Text
            DataGridView1.CurrentRow.Cells("ArtigoVar").Value = objfrmMatrizConsultaSefaz.txtArtigoVar.Text
            DataGridView1.CurrentRow.Cells("CSTVar").Value = objfrmMatrizConsultaSefaz.txtCSTVar.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaVar").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaVar.Text
            ' In the Var group, ICMSAliqOpeIntVar, ICMSReducOpeIntVar and ICMSAliqFinalOpeIntVar
            ' read controls spelled with OpenInt. Only the cell keys follow the OpeInt pattern.
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntVar").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpenIntVar.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCPVar").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCPVar.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeIntVar").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpenIntVar.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaVar").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaVar.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqFinalOpeIntVar").Value = objfrmMatrizConsultaSefaz.txtICMSAliqFinalOpenIntVar.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaVar").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaVar.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCPVar").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpeIntFCPVar.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntVar").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntVar.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaVar").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaVar.Text

            ' The InterEst section writes a reduced set for suffixes 0 and 2. Those sets have no
            ' SaidaCSTECF, SaidaICMSAliq, SaidaICMSAliqReducao or SaidaICMSAliqECF counterpart.
            ' For Ind, Atc and Var, the section adds a CargaLiquida cell and six numbered Aliq and
            ' Reduc pairs each.
            DataGridView1.CurrentRow.Cells("SaidaCST0InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaCST0InterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida0InterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida0InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCP0InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCP0InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEsp0InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEsp0InterEst.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspSaida0InterEst").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspSaida0InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCP0InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCP0InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMS0InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMS0InterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaida0InterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaida0InterEst.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaIndInterEst").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaIndInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeIntInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeIntInterEst.Text
            DataGridView1.CurrentRow.Cells("ArtigoInterEst").Value = objfrmMatrizConsultaSefaz.txtArtigoInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTIndInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTIndInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaIndInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaIndInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCPInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCPInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaIndInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaIndInterEst.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaIndInterEst").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaIndInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCPInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntFCPInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaIndInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaIndInterEst.Text
            ' In the InterEst pairs, the number sits between the group name and InterEst, as in
            ' ICMSReducOpeInterIndAliq1InterEst. The Atc and Var pairs below follow the same
            ' naming.
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndAliq6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndAliq6InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterIndReduc6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterIndReduc6InterEst.Text
            ' The suffix-2 InterEst part repeats the suffix-0 InterEst part column for column,
            ' eight cells in the same order.
            DataGridView1.CurrentRow.Cells("SaidaCST2InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaCST2InterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida2InterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida2InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCP2InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCP2InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEsp2InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEsp2InterEst.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspSaida2InterEst").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspSaida2InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCP2InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCP2InterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMS2InterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMS2InterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspSaida2InterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspSaida2InterEst.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeIntAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeIntAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("ArtigoAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtArtigoAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCPAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCPAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCPAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntFCPAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntAtcInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaAtcInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaAtcInterEst.Text
            ' The Atc pairs mirror the Ind pairs above, one through six, with Aliq written before
            ' Reduc in each pair.
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcAliq6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcAliq6InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterAtcReduc6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterAtcReduc6InterEst.Text
            ' These four suffix-less InterEst cells sit between the Atc and Var groups.
            ' SaidaCSTInterEst and CSTBenefEspSaidaInterEst from the same family are written near
            ' the top of the copy-back instead.
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqFCPInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqFCPInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqReducaoBenefEspInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqReducaoBenefEspInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSFCPInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSFCPInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSInterEst.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaVarInterEst").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaVarInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSValorPautaOpeIntVarInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSValorPautaOpeIntVarInterEst.Text
            DataGridView1.CurrentRow.Cells("ArtigoVarInterEst").Value = objfrmMatrizConsultaSefaz.txtArtigoVarInterEst.Text
            ' The cell key is spelled CSTVarrInterEst, while the control is txtCSTVarInterEst. The
            ' grid column must carry the key exactly as written here.
            DataGridView1.CurrentRow.Cells("CSTVarrInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTVarInterEst.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspEntradaVarInterEst").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspEntradaVarInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSAliqOpeIntFCPVarInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSAliqOpeIntFCPVarInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducBenefEspEntradaVarInterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducBenefEspEntradaVarInterEst.Text
            DataGridView1.CurrentRow.Cells("AliqBenefEspEntradaVarInterEst").Value = objfrmMatrizConsultaSefaz.txtAliqBenefEspEntradaVarInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntFCPVarInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntFCPVarInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiICMSOpetIntVarInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiICMSOpetIntVarInterEst.Text
            DataGridView1.CurrentRow.Cells("LeiBenefEspEntradaVarInterEst").Value = objfrmMatrizConsultaSefaz.txtLeiBenefEspEntradaVarInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTREInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTREInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqECFREInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqECFREInterEst.Text
            DataGridView1.CurrentRow.Cells("SaidaLeiICMSREInterEst").Value = objfrmMatrizConsultaSefaz.txtSaidaLeiICMSREInterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc1InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc1InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc2InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc2InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc3InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc3InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc4InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc4InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc5InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc5InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarAliq6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarAliq6InterEst.Text
            DataGridView1.CurrentRow.Cells("ICMSReducOpeInterVarReduc6InterEst").Value = objfrmMatrizConsultaSefaz.txtICMSReducOpeInterVarReduc6InterEst.Text

            ' Three parallel groups of eight follow: suffix 0 with Ind, suffix 2 with Atc, and
            ' suffix-less with Var. Each group holds a ConsFinalReducao, CargaMedia and
            ' CargaLiquida cell, three IVAReduzido cells and two cells ending in 7. The Ind
            ' group's IVA cells carry no Ind suffix.
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqConsFinalReducao0").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqConsFinalReducao0.Text
            DataGridView1.CurrentRow.Cells("CargaMediaInd").Value = objfrmMatrizConsultaSefaz.txtCargaMediaInd.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaInd").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaInd.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoOpeInt").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoOpeInt.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustado").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustado.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoImp").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoImp.Text
            DataGridView1.CurrentRow.Cells("IVAAjustado7").Value = objfrmMatrizConsultaSefaz.txtIVAAjustado7.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustado7").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustado7.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqConsFinalReducao2").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqConsFinalReducao2.Text
            DataGridView1.CurrentRow.Cells("CargaMediaAtc").Value = objfrmMatrizConsultaSefaz.txtCargaMediaAtc.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaAtc").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaAtc.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAtc").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAtc.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustadoAtc").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustadoAtc.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoImpAtc").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoImpAtc.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoAtc7").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoAtc7.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustadoAtc7").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustadoAtc7.Text
            DataGridView1.CurrentRow.Cells("SaidaICMSAliqConsFinalReducao").Value = objfrmMatrizConsultaSefaz.txtSaidaICMSAliqConsFinalReducao.Text
            DataGridView1.CurrentRow.Cells("CargaMediaVar").Value = objfrmMatrizConsultaSefaz.txtCargaMediaVar.Text
            DataGridView1.CurrentRow.Cells("CargaLiquidaVar").Value = objfrmMatrizConsultaSefaz.txtCargaLiquidaVar.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoVar").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoVar.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustadoVar").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustadoVar.Text
            ' The cell is IVAReduzidoImpVar, but the control is txtReduzidoImpVar, without the IVA
            ' prefix.
            DataGridView1.CurrentRow.Cells("IVAReduzidoImpVar").Value = objfrmMatrizConsultaSefaz.txtReduzidoImpVar.Text
            DataGridView1.CurrentRow.Cells("IVAAjustadoVar7").Value = objfrmMatrizConsultaSefaz.txtIVAAjustadoVar7.Text
            DataGridView1.CurrentRow.Cells("IVAReduzidoAjustadoVar7").Value = objfrmMatrizConsultaSefaz.txtIVAReduzidoAjustadoVar7.Text

            DataGridView1.CurrentRow.Cells("ArtigoCreditoOutorgado").Value = objfrmMatrizConsultaSefaz.txtArtigoCreditoOutorgado.Text
            ' Each of the three suffix groups gets five _cBenef cells, always in this order:
            ' SaidaCST InterEst, CSTBenefEspSaida InterEst, SaidaCST, CSTBenefEspSaida and
            ' SaidaCSTECF. The order is the same for 0, 2 and the suffix-less group.
            DataGridView1.CurrentRow.Cells("SaidaCST0InterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCST0InterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida0InterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida0InterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCST0_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCST0_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida0_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida0_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF0_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF0_cBenef.Text


            ' This is the suffix-2 set of five, mirroring the suffix-0 set above.
            DataGridView1.CurrentRow.Cells("SaidaCST2InterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCST2InterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida2InterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida2InterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCST2_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCST2_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida2_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida2_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF2_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF2_cBenef.Text


            ' This is the suffix-less set of five, mirroring the numbered sets above.
            DataGridView1.CurrentRow.Cells("SaidaCSTInterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTInterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaidaInterEst_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaidaInterEst_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCST_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCST_cBenef.Text
            DataGridView1.CurrentRow.Cells("CSTBenefEspSaida_cBenef").Value = objfrmMatrizConsultaSefaz.txtCSTBenefEspSaida_cBenef.Text
            DataGridView1.CurrentRow.Cells("SaidaCSTECF_cBenef").Value = objfrmMatrizConsultaSefaz.txtSaidaCSTECF_cBenef.Text


            ' The check reads the dialog's label, not the grid cell, and matches the string "S"
            ' exactly. Only that value switches the form into save mode, with add, edit and delete
            ' disabled. Any other value, such as "N" or "", leaves all four buttons as they were,
            ' and this handler never re-enables add, edit or delete itself.
            If objfrmMatrizConsultaSefaz.lblFlagSalvar.Text = "S" Then
                btnAdicionar.Enabled = False
                btnEditar.Enabled = False
                btnExcluir.Enabled = False
                ' Repeated double-clicks do not undo this state, because nothing in the handler
                ' turns these buttons back.
                btnSalvar.Enabled = True
            End If
            Finally
                ' There is no Catch, so an exception from the seed reads, ShowDialog or the
                ' copy-back still propagates out of the handler. It does so only after the cursor
                ' is reset and the dialog disposed here.
                DirectCast(Me, Form).Cursor = Cursors.Default
                ' Dispose comes last because every read of the dialog's controls has to happen
                ' before it. Any new field added to the copy-back must be placed inside the Try,
                ' above this point.
                objfrmMatrizConsultaSefaz.Dispose()
            End Try

        Else
            Exit Sub
        End If
        ' This point is reached only on the path that opened the dialog. An exception in any read
        ' or write above skips it, but the Finally above has already reset the cursor.
        DirectCast(Me, Form).Cursor = Cursors.Default
        ' This final DoEvents processes the messages queued during the copy-back, such as repaints
        ' for the rewritten cells and button states, before the handler returns.
        Application.DoEvents()
    End Sub
#End Region

End Class
