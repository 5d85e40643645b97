' This partial class holds the payment-information section of the R4010 form: it loads one payment
' record and its child records into the edit controls, clears them for a new entry, and saves or
' deletes them. CarregaInfoPgtoSelecionado copies the current row of DataGridInfoPgto into the
' controls. It then uses an R4010Funcoes helper to fetch the deduction, exempt-income,
' retention-process, RRA, judicial-process and foreign-payment records, keyed by two sequence
' values. The field AcaoInfoPgto records the mode: "A" after a load, "I" after New, and "E" just
' before a delete. btnNovoInfoPgto_Click is the reset path that both save and delete fall back to
' when SalvarAlteracaoInfoPgto returns True.
Imports TORROREXFuncoes
Partial Public Class R4010
    Inherits System.Windows.Forms.Form

#Region "INFO_PGTO"
    ''' <summary>
    ''' Fills the payment controls and child grids from DataGridInfoPgto.CurrentRow. If there is no
    ''' current row, or a cell Value is Nothing, the .ToString calls throw, and the Catch shows the
    ''' message. Controls already assigned before the failure keep their new values.
    ''' </summary>
    Private Sub CarregaInfoPgtoSelecionado()

        Try

            ' Two keys come from the selected row, the Sequencial_idePgto cell and the Sequencial
            ' cell. They are passed together, in this order, to every Busca call below, so both
            ' must identify the same record.
            Dim SequencialInfoPgto As String = DataGridInfoPgto.CurrentRow.Cells("Sequencial_idePgto").Value.ToString.Trim
            Dim Sequencial As String = DataGridInfoPgto.CurrentRow.Cells("Sequencial").Value.ToString.Trim

            txtSequencial_infoPgto.Text = Sequencial
            ' The cell is turned into text and converted with CType, which parses in the current
            ' culture. A DBNull cell becomes "", which cannot convert, so it throws and the load
            ' stops here.
            dtpdtFG.Value = CType(DataGridInfoPgto.CurrentRow.Cells("dtFG").Value.ToString.Trim, Date)
            ' Unlike dtFG, the value is converted straight from the cell object, so a stored Date
            ' is accepted as is, while a string must parse in the current culture.
            dtpcompFP.Value = CType(DataGridInfoPgto.CurrentRow.Cells("compFP").Value, Date)
            ' The box is ticked only when the trimmed text equals exactly "S". Any other value,
            ' including lowercase "s" or an empty cell, leaves it unticked. The same rule applies
            ' to indRRA and indJud.
            chkindDecTerc.Checked = (DataGridInfoPgto.CurrentRow.Cells("indDecTerc").Value.ToString.Trim = "S")
            txtvlrRendBruto.Text = DataGridInfoPgto.CurrentRow.Cells("vlrRendBruto").Value.ToString.Trim
            txtvlrRendTrib.Text = DataGridInfoPgto.CurrentRow.Cells("vlrRendTrib").Value.ToString.Trim
            txtvlrIR.Text = DataGridInfoPgto.CurrentRow.Cells("vlrIR").Value.ToString.Trim
            chkindRRA.Checked = (DataGridInfoPgto.CurrentRow.Cells("indRRA").Value.ToString.Trim = "S")
            ' The combo is matched by SelectedValue against the trimmed stored code, so the stored
            ' code must match one of the combo's value entries.
            cmbindFciScp.SelectedValue = DataGridInfoPgto.CurrentRow.Cells("indFciScp").Value.ToString.Trim
            txtnrInscFciScp.Text = DataGridInfoPgto.CurrentRow.Cells("nrInscFciScp").Value.ToString.Trim
            txtpercSCP.Text = DataGridInfoPgto.CurrentRow.Cells("percSCP").Value.ToString.Trim
            chkindJud.Checked = (DataGridInfoPgto.CurrentRow.Cells("indJud").Value.ToString.Trim = "S")
            txtpaisResidExt.Text = DataGridInfoPgto.CurrentRow.Cells("paisResidExt").Value.ToString.Trim

            '############## BUSCANDO REGISTROS DET DED########################
            Dim R4010 As New R4010Funcoes
            ' Inside this method the local name R4010 refers to this fresh helper instance, not to
            ' the form class. It receives the form's connection strings and CaixaEntrada before
            ' any lookup is run.
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010.CaixaEntrada = CaixaEntrada

            ' Year and month come from dtpGeracao, and ID from txtID.Text, at the moment of the
            ' load. Changing those controls afterwards does not affect the records fetched here.
            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month
            R4010.ID = txtID.Text

            ' Each Busca call fills its own DataSet on the helper. The code below reads only
            ' Tables(0) of that DataSet.
            R4010.BuscaRegistrosIDR4010DetDed(SequencialInfoPgto, Sequencial)

            ' With zero rows the loop runs from 0 To -1 and adds nothing. Rows are appended
            ' without clearing DataGridDetDed first; btnNovoInfoPgto_Click is the method in this
            ' class that empties these grids.
            For i As Integer = 0 To R4010.DataSetDetDed.Tables(0).Rows.Count - 1

                DataGridDetDed.Rows.Add()
                ' RowCount - 1 addresses the row that Rows.Add just created, so each field is
                ' written into that new row. The same pattern is used in every grid loop below.
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("Sequencial").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("Sequencial_infoPgto").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("indTpDeducao").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("indTpDeducao").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("vlrDeducao").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("vlrDeducao").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("infoEntid").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("infoEntid").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("nrInscPrevComp").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("nrInscPrevComp").ToString.Trim
                DataGridDetDed.Rows(DataGridDetDed.RowCount - 1).Cells("vlrPatrocFunp").Value = R4010.DataSetDetDed.Tables(0).Rows(i)("vlrPatrocFunp").ToString.Trim

            Next

            '############## BUSCANDO REGISTROS DE ISENTO########################
            R4010.BuscaRegistrosIDR4010RendIsento(SequencialInfoPgto, Sequencial)
            ' The exempt-income rows are copied the same way. The only extra step is the dtLaudo
            ' reformatting handled inside the loop.
            For i As Integer = 0 To R4010.DataSetRendIsento.Tables(0).Rows.Count - 1
                DataGridRendIsento.Rows.Add()
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("Sequencial").ToString.Trim
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("Sequencial_infoPgto").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("tpIsencao").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("tpIsencao").ToString.Trim
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("vlrIsento").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("vlrIsento").ToString.Trim
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("descRendimento").Value = R4010.DataSetRendIsento.Tables(0).Rows(i)("descRendimento").ToString.Trim
                ' The stored value is parsed as a Date in the current culture and redisplayed as
                ' dd/MM/yyyy. A blank dtLaudo is shown empty; an unparsable one throws, which aborts
                ' the rest of the load, including the later sections.
                DataGridRendIsento.Rows(DataGridRendIsento.RowCount - 1).Cells("dtLaudo").Value = If(R4010.DataSetRendIsento.Tables(0).Rows(i)("dtLaudo").ToString.Trim = "", "", Format(CType(R4010.DataSetRendIsento.Tables(0).Rows(i)("dtLaudo").ToString.Trim, Date), "dd/MM/yyyy"))
            Next


            '############## BUSCANDO REGISTROS INFOPROCRET ########################
            R4010.BuscaRegistrosIDR4010InfoProcRet(SequencialInfoPgto, Sequencial)
            ' The retention-process rows are copied column by column with the same append pattern.
            ' Each of the eleven columns is trimmed text, so values are shown exactly as stored,
            ' without any numeric formatting.
            For i As Integer = 0 To R4010.DataSetInfoProcRet.Tables(0).Rows.Count - 1
                DataGridInfoProcRet.Rows.Add()
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("Sequencial").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("Sequencial_infoPgto").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("tpProcRet").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("tpProcRet").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("nrProcRet").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("nrProcRet").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("codSusp").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("codSusp").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("vlrNRetido").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("vlrNRetido").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("vlrDepJud").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("vlrDepJud").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("vlrCmpAnoCal").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("vlrCmpAnoCal").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("vlrCmpAnoAnt").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("vlrCmpAnoAnt").ToString.Trim
                DataGridInfoProcRet.Rows(DataGridInfoProcRet.RowCount - 1).Cells("vlrRendSusp").Value = R4010.DataSetInfoProcRet.Tables(0).Rows(i)("vlrRendSusp").ToString.Trim
            Next

            '############## BUSCANDO REGISTROS INFOPROCRRA ########################
            R4010.BuscaRegistrosIDR4010InfoRRA(SequencialInfoPgto, Sequencial)

            ' Only the first row of InfoRRA is shown. Any further rows are ignored, and with no
            ' rows the RRA controls keep whatever they held before.
            If R4010.DataSetInfoRRA.Tables(0).Rows.Count > 0 Then
                cmbtpProcRRA_InfoRRA.SelectedValue = R4010.DataSetInfoRRA.Tables(0).Rows(0)("tpProcRRA").ToString.Trim
                txtnrProcRRA_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("nrProcRRA").ToString.Trim
                cmbindOrigRec_InfoRRA.SelectedValue = R4010.DataSetInfoRRA.Tables(0).Rows(0)("indOrigRec").ToString.Trim
                txtdescRRA_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("descRRA").ToString.Trim
                txtqtdMesesRRA_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("qtdMesesRRA").ToString.Trim
                txtcnpjOrigRecurso_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("cnpjOrigRecurso").ToString.Trim
                txtvlrDespCustas_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("vlrDespCustas").ToString.Trim
                txtvlrDespAdvogados_InfoRRA.Text = R4010.DataSetInfoRRA.Tables(0).Rows(0)("vlrDespAdvogados").ToString.Trim

                'Buscando ideAdv referente a InfoPro_RRA
                R4010.BuscaRegistrosIDR4010InfoRRAIdeAdv(SequencialInfoPgto, Sequencial)
                ' Lawyer rows for RRA are fetched and listed only when an InfoRRA row exists.
                ' Otherwise DataGridIdeAdv_InfoRRA is left untouched.
                For i As Integer = 0 To R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows.Count - 1
                    DataGridIdeAdv_InfoRRA.Rows.Add()
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("Sequencial").ToString.Trim
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("Sequencial_infoPgto").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("tpInscAdv").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("tpInscAdv").ToString.Trim
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("nrInscAdv").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("nrInscAdv").ToString.Trim
                    DataGridIdeAdv_InfoRRA.Rows(DataGridIdeAdv_InfoRRA.RowCount - 1).Cells("vlrAdv").Value = R4010.DataSetInfoRRAIdeAdv.Tables(0).Rows(i)("vlrAdv").ToString.Trim
                Next

            End If

            '############## BUSCANDO REGISTROS INFOPROCJUD ########################
            R4010.BuscaRegistroIDR4010InfoProcJud(SequencialInfoPgto, Sequencial)
            ' The judicial-process section follows the same rule: only the first row is shown, and
            ' its lawyer grid is filled only when that row exists.
            If R4010.DataSetInfoProcJud.Tables(0).Rows.Count > 0 Then
                txtnrProc_infoProcJud.Text = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("nrProc").ToString.Trim
                cmbindOrigRec_infoProcJud.SelectedValue = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("indOrigRec").ToString.Trim
                txtcnpjOrigRecurso_infoProcJud.Text = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("cnpjOrigRecurso").ToString.Trim
                txtdesc_infoProcJud.Text = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("descr").ToString.Trim
                txtvlrDespCustas_infoProcJud.Text = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("vlrDespCustas").ToString.Trim
                txtvlrDespAdvogados_infoProcJud.Text = R4010.DataSetInfoProcJud.Tables(0).Rows(0)("vlrDespAdvogados").ToString.Trim

                'Buscando ideAdv referente a InfoProcJud
                R4010.BuscaRegistrosIDR4010InfoProcJudIdeAdv(SequencialInfoPgto, Sequencial)
                For i As Integer = 0 To R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows.Count - 1
                    DataGridIdeAdv_InfoProcJud.Rows.Add()
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("Sequencial").ToString.Trim
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("Sequencial_infoPgto").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("tpInscAdv").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("tpInscAdv").ToString.Trim
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("nrInscAdv").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("nrInscAdv").ToString.Trim
                    DataGridIdeAdv_InfoProcJud.Rows(DataGridIdeAdv_InfoProcJud.RowCount - 1).Cells("vlrAdv").Value = R4010.DataSetInfoProcJudIdeAdv.Tables(0).Rows(i)("vlrAdv").ToString.Trim
                Next
            End If


            '############## BUSCANDO REGISTROS INFOPGTOEXT ########################
            R4010.BuscaRegistroIDR4010InfoPgtoExt(SequencialInfoPgto, Sequencial)
            ' Foreign-payment data is a single record, so only row 0 is used. Its combos are
            ' matched by SelectedValue like the main section.
            If R4010.DataSetInfoPgtoExt.Tables(0).Rows.Count > 0 Then
                cmbindNIF_InfoPgtoExt.SelectedValue = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("indNIF").ToString.Trim
                txtnifBenef_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("nifBenef").ToString.Trim
                cmbfrmTribut_InfoPgtoExt.SelectedValue = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("frmTribut").ToString.Trim
                txtdscLograd_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("dscLograd").ToString.Trim
                txtnrLograd_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("nrLograd").ToString.Trim
                txtcomplem_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("complem").ToString.Trim
                txtbairro_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("bairro").ToString.Trim
                txtcidade_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("cidade").ToString.Trim
                txtestado_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("estado").ToString.Trim
                txtcodPostal_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("codPostal").ToString.Trim
                txttelef_InfoPgtoExt.Text = R4010.DataSetInfoPgtoExt.Tables(0).Rows(0)("telef").ToString.Trim
            End If

            ' The mode becomes "A" only after every section loaded without an exception. A failure
            ' earlier leaves AcaoInfoPgto at its previous value.
            AcaoInfoPgto = "A"

            ' The dtFG date is locked once an existing record is loaded. btnNovoInfoPgto_Click is
            ' where it is enabled again.
            dtpdtFG.Enabled = False

        Catch ex As Exception
            ' Any failure during the load, from a bad cell or a lookup, ends here with a message
            ' box. Nothing is rolled back, so the form may be partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' Resets every payment control, child grid and group for a fresh entry, and switches the mode
    ''' to "I". It is also the reset step after a successful save or delete.
    ''' </summary>
    Private Sub btnNovoInfoPgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoInfoPgto.Click

        txtSequencial_infoPgto.Text = ""
        ' Both dates default to the generation date in dtpGeracao rather than to today.
        dtpdtFG.Value = dtpGeracao.Value
        dtpcompFP.Value = dtpGeracao.Value
        chkindDecTerc.Checked = False
        txtvlrRendBruto.Text = ""
        txtvlrRendTrib.Text = ""
        txtvlrIR.Text = ""
        chkindRRA.Checked = False
        ' SelectedIndex = 0 picks the first item, so each of these combos must hold at least one
        ' item, or the assignment throws.
        cmbindFciScp.SelectedIndex = 0
        txtnrInscFciScp.Text = ""
        txtpercSCP.Text = ""
        chkindJud.Checked = False
        txtpaisResidExt.Text = ""

        dtpdtFG.Enabled = True

        'Detalhamento de deduções
        DataGridDetDed.Rows.Clear()
        ' This grid, and the DedSusp grids below, are cleared here even though
        ' CarregaInfoPgtoSelecionado never fills them.
        DataGridBenefPen_DetDed.Rows.Clear()

        'Renda isento
        DataGridRendIsento.Rows.Clear()

        'Informações dos processo de retenções
        DataGridInfoProcRet.Rows.Clear()
        DataGridDedSusp.Rows.Clear()
        DataGridBenefPen_DedSusp.Rows.Clear()

        'Informações do Processo de RRA
        cmbtpProcRRA_InfoRRA.SelectedIndex = 0
        txtnrProcRRA_InfoRRA.Text = ""
        cmbindOrigRec_InfoRRA.SelectedIndex = 0
        txtdescRRA_InfoRRA.Text = ""
        txtqtdMesesRRA_InfoRRA.Text = ""
        txtcnpjOrigRecurso_InfoRRA.Text = ""
        txtvlrDespCustas_InfoRRA.Text = ""
        txtvlrDespAdvogados_InfoRRA.Text = ""
        DataGridIdeAdv_InfoRRA.Rows.Clear()


        'Informações de processos judiciais
        txtnrProc_infoProcJud.Text = ""
        cmbindOrigRec_infoProcJud.SelectedIndex = 0
        txtcnpjOrigRecurso_infoProcJud.Text = ""
        txtdesc_infoProcJud.Text = ""
        txtvlrDespCustas_infoProcJud.Text = ""
        txtvlrDespAdvogados_infoProcJud.Text = ""
        DataGridIdeAdv_InfoProcJud.Rows.Clear()

        'Informações do pagamentos a exterior
        cmbindNIF_InfoPgtoExt.SelectedIndex = 0
        txtnifBenef_InfoPgtoExt.Text = ""
        cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0
        txtdscLograd_InfoPgtoExt.Text = ""
        txtnrLograd_InfoPgtoExt.Text = ""
        txtcomplem_InfoPgtoExt.Text = ""
        txtbairro_InfoPgtoExt.Text = ""
        txtcidade_InfoPgtoExt.Text = ""
        txtestado_InfoPgtoExt.Text = ""
        txtcodPostal_InfoPgtoExt.Text = ""
        txttelef_InfoPgtoExt.Text = ""

        'Bloqueia os grupos de campos, deixando apenas para liberar os grups de acordo com
        'os dados existentes.
        grpDetDed.Enabled = False
        gtpBenefPen_DetDed.Enabled = False
        grpRendIsento.Enabled = False
        grpInfoProcRet.Enabled = False
        grpDedSusp.Enabled = False
        grpBenefPen_DedSusp.Enabled = False
        grpInfoRRA.Enabled = False
        grpInfoProcJud.Enabled = False
        grpInfoPgtoExt.Enabled = False

        'Seleciona a primeira guia
        TabControlInfoPgto.SelectedTab = TabPageDetDed

        ' The mode is set last, after all fields are cleared, so the "I" state always comes with
        ' an empty form.
        AcaoInfoPgto = "I"
    End Sub

    ''' <summary>
    ''' Saves in the current mode, either "I" after New or "A" after a load.
    ''' </summary>
    Private Sub btnSalvarInfoPgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarInfoPgto.Click

        If SalvarAlteracaoInfoPgto() = True Then
            ' On success the form resets through the New handler, which also sets the mode to "I".
            ' On failure the typed data and the mode are kept, so the user can correct and retry.
            btnNovoInfoPgto_Click(sender, e)
        End If

    End Sub

    Private Sub btnExcluirInfoPgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirInfoPgto.Click
        ' The mode is set before the call so the save routine receives "E". If it returns False,
        ' AcaoInfoPgto goes back to its previous value, so a following Save click saves.
        Dim AcaoAnterior As String = AcaoInfoPgto
        AcaoInfoPgto = "E"
        If SalvarAlteracaoInfoPgto() = True Then
            ' After a successful delete the form resets and the mode becomes "I", so the deleted
            ' record cannot be saved again by mistake.
            btnNovoInfoPgto_Click(sender, e)
        Else
            AcaoInfoPgto = AcaoAnterior
        End If
    End Sub

#End Region

End Class
