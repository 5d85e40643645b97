' Keeps an audit trail of the SPED Sefaz settings for one inbox record shown on the form. The
' single function reads the stored row whose Identificacao matches the form, then walks a fixed
' list of columns. For each column it appends a name=value| pair holding the stored value to one
' string. For most columns it also appends that pair to a second string when the stored value
' differs from the matching control. When the second string is not empty, both strings go into the
' log table together with the login user and the database time. If the row has already been
' updated from the form, every comparison matches and nothing is logged.
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient


Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the stored (previous) values of the fields whose stored value differs from the form,
    ''' as name=value| pairs, for example "IgnoraLmc=N|Perfil=A|". It returns an empty string when
    ''' nothing differs or no row matches. As a side effect it inserts one log row when the result
    ''' is not empty.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosSPEDSefaz() As String
        ' One command object serves both steps: first the select run by the adapter, then the
        ' insert. Its text and parameters are replaced between the two.
        Dim cmdGravaCampo As New OleDbCommand
        Dim daGravaCampo As New OleDbDataAdapter
        Dim cnGravaCampo As New OleDbConnection
        Dim dsGravaCampo As New DataSet
        Dim sSQL As String
        Dim sCamposPreenchidos As String
        Dim sCamposAlterados As String
        Dim iCt As Integer

        ' The connection is not opened here. The adapter's Fill opens and closes it by itself when
        ' it finds it closed, and the insert step opens it explicitly.
        cnGravaCampo.ConnectionString = My.Settings.ConnectionStringDB
        cmdGravaCampo.Connection = cnGravaCampo

        ' Both accumulators start empty, so a query that returns no rows leaves them empty, skips
        ' the insert and returns "".
        sCamposPreenchidos = ""
        sCamposAlterados = ""

        ' Every column read through Item in the loop below must appear in this list under the same
        ' name. Otherwise Item raises an exception for the missing column at the first row.
        sSQL = "select "

        sSQL = sSQL & " IndAtiv,"
        sSQL = sSQL & " CLAS_ESTAB_IND,"

        sSQL = sSQL & " OptanteSimplesNacional,"

        sSQL = sSQL & " CIAPCentroCusto,"
        sSQL = sSQL & " CIAPDescricaoCusto,"

        sSQL = sSQL & " Perfil,"
        sSQL = sSQL & " Dt_Vencimento,"
        sSQL = sSQL & " Cod_Receita,"
        sSQL = sSQL & " IgnoraLmc,"
        sSQL = sSQL & " RegimeEspecialICMS,"
        sSQL = sSQL & " RegimeEspecialICMSDePara,"
        sSQL = sSQL & " RegimeEspecialICMS2,"
        sSQL = sSQL & " DataRegimeEspecialICMS2,"
        sSQL = sSQL & " RegimeBenefEspICMS,"
        ' SQL Server alias syntax: the column ProdutoInsumoConsumoCreditoICMS is returned under
        ' the name ProdInsConsICMS, and the loop reads it by that alias.
        sSQL = sSQL & " ProdInsConsICMS = ProdutoInsumoConsumoCreditoICMS,"
        sSQL = sSQL & " RegraCestaBasicaRJ,"
        sSQL = sSQL & " GeraCreditoCombustivel,"
        sSQL = sSQL & " ApuracaoCentralizada,"
        sSQL = sSQL & " CentralizaValores,"
        sSQL = sSQL & " IgnorarSPEDSefaz,"
        sSQL = sSQL & " CreditoOutorgado,"
        sSQL = sSQL & " VigenciaInicialCreditoOutorgado,"
        sSQL = sSQL & " VigenciaFinalCreditoOutorgado,"
        sSQL = sSQL & " LimiteCredito,"
        sSQL = sSQL & " VigenciaInicialLimiteCredito,"
        sSQL = sSQL & " VigenciaFinalLimiteCredito,"
        sSQL = sSQL & " IncluirIPISTLivroFiscalRJ,"

        sSQL = sSQL & " AjusteUnidC220,"
        sSQL = sSQL & " LiminarEnergia,"

        sSQL = sSQL & " flagGeraNCM_Branco_TipoItemUsoConsumo,"
        sSQL = sSQL & " CriterioPeriodoCalculoBlocoG,"

        sSQL = sSQL & " IntervencaoCSTProduto,"
        sSQL = sSQL & " IntervencaoCFOPTipoItem,"
        sSQL = sSQL & " IntervencaoCFOPTipoItemSaida,"
        sSQL = sSQL & " IntervencaoValorContabilDiferente,"
        sSQL = sSQL & " IntervencaoAtividadeEmBranco,"
        sSQL = sSQL & " IntervencaoIEParticipanteDivergeIEXML,"
        sSQL = sSQL & " IntervencaoTamanhoIEParticipanteDivergenteUF,"
        sSQL = sSQL & " FlagAjustePerdaMesPosterior,"
        sSQL = sSQL & " PermiteCalculoInventario,"
        sSQL = sSQL & " CContabilInventario,"
        sSQL = sSQL & " Vl_Padrao_Divergencia,"
        sSQL = sSQL & " IncluirSTLivroFiscal,"

        sSQL = sSQL & " CodigoGenericoNFServico,"
        sSQL = sSQL & " CodigoGenericoNFServicoContratado,"
        sSQL = sSQL & " CodigoGenericoCTEOS,"

        sSQL = sSQL & " CodigoUsuario,"
        sSQL = sSQL & " CodigoContribuinte,"
        sSQL = sSQL & " CpfResponsavel,"
        sSQL = sSQL & " NomeResponsavel,"

        ' This is the last column of the list, so unlike the others it has no trailing comma
        ' before the from clause.
        sSQL = sSQL & " EMailResponsavel"

        sSQL = sSQL & " from TORROREXCaixaEntrada "

        ' OLE DB binds parameters by position, not by name. The single ? is filled by the first
        ' parameter added below, and the "@Identificacao" label only documents it.
        sSQL = sSQL & " where Identificacao = ?"

        cmdGravaCampo.CommandText = sSQL
        ' The trimmed identification is the filter here and is stored again as CaixaEntrada in the
        ' log row. A form value with extra spaces still matches its row.
        cmdGravaCampo.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)

        daGravaCampo.SelectCommand = cmdGravaCampo
        ' The rows land in the DataSet table "CaixaEntrada", which every Item lookup in the loop
        ' addresses by that name.
        daGravaCampo.Fill(dsGravaCampo, "CaixaEntrada")

        ' Normally one row is expected. If several rows shared the same Identificacao, the pairs
        ' of each row would be appended one after another to the same two strings.
        For iCt = 0 To dsGravaCampo.Tables("CaixaEntrada").Rows.Count - 1

            ' Each block follows one pattern. The stored value, trimmed, always goes into
            ' sCamposPreenchidos. The same stored value, not the form value, goes into
            ' sCamposAlterados only on a mismatch, so the log keeps what the field held before. A
            ' NULL column turns into "" through ToString.
            sCamposPreenchidos = sCamposPreenchidos & "IndAtiv=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IndAtiv").ToString.Trim & "|"
            ' The combo's whole text is compared here, untrimmed, so the stored code must match
            ' the displayed text exactly.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IndAtiv").ToString.Trim <> cmbIndAtiv.Text Then
                sCamposAlterados = sCamposAlterados & "IndAtiv=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IndAtiv").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CLAS_ESTAB_IND=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CLAS_ESTAB_IND").ToString.Trim & "|"
            ' Only the first two characters of the combo text are compared. A combo showing "07 -
            ' description" is compared as "07", so the stored column holds just the two-character
            ' code.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CLAS_ESTAB_IND").ToString.Trim <> Mid(cmbCLAS_ESTAB_IND.Text, 1, 2) Then
                sCamposAlterados = sCamposAlterados & "CLAS_ESTAB_IND=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CLAS_ESTAB_IND").ToString.Trim & "|"
            End If


            ' The log name differs from the column name: OptanteSimplesNacional is recorded under
            ' the label RegimeTributario. Anything that reads the log must look for that label.
            sCamposPreenchidos = sCamposPreenchidos & "RegimeTributario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("OptanteSimplesNacional").ToString.Trim & "|"
            ' This comparison uses the combo's SelectedValue, not its text, so it needs an item
            ' selected. ToString is called on SelectedValue directly.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("OptanteSimplesNacional").ToString.Trim <> cmbOptanteSimplesNacional.SelectedValue.ToString.Trim Then
                sCamposAlterados = sCamposAlterados & "RegimeTributario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("OptanteSimplesNacional").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CIAPCentroCusto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPCentroCusto").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPCentroCusto").ToString.Trim <> txtCIAPCentroCusto.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CIAPCentroCusto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPCentroCusto").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CIAPDescricaoCusto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPDescricaoCusto").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPDescricaoCusto").ToString.Trim <> txtCIAPDescricaoCusto.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CIAPDescricaoCusto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CIAPDescricaoCusto").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "Perfil=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Perfil").ToString.Trim & "|"
            ' Like the regime combo, the profile is compared through SelectedValue, so the stored
            ' column holds the bound value rather than the displayed caption.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Perfil").ToString.Trim <> cmbPerfil.SelectedValue.ToString.Trim Then
                sCamposAlterados = sCamposAlterados & "Perfil=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Perfil").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "Dt_Vencimento=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Dt_Vencimento").ToString.Trim & "|"
            ' The due date is compared as plain text, unlike the validity dates further down. A
            ' stored value that converts to text with a time part will not equal a form text
            ' without one, and it is logged as changed.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Dt_Vencimento").ToString.Trim <> txtDt_Vencimento.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "Dt_Vencimento=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Dt_Vencimento").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "Cod_Receita=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Cod_Receita").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Cod_Receita").ToString.Trim <> txtCod_Receita.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "Cod_Receita=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Cod_Receita").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IgnoraLmc=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnoraLmc").ToString.Trim & "|"
            ' Checkbox fields are stored as "S" or "N" and the checkbox is mapped to the same
            ' letters. A NULL column yields "", which matches neither letter, so it is always
            ' logged as changed with an empty old value.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnoraLmc").ToString.Trim <> IIf(chkIgnoraLmc.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IgnoraLmc=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnoraLmc").ToString.Trim & "|"
            End If

            ' The label written to the log carries extra text beyond the column name
            ' RegimeEspecialICMS, so log entries and columns do not share names for these regime
            ' flags.
            sCamposPreenchidos = sCamposPreenchidos & "RegimeEspecialICMS_0320_Ou_0369=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS").ToString.Trim <> IIf(chkRegimeEspecialICMS.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "RegimeEspecialICMS_0320_Ou_0369=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "RegimeEspecialICMSDePara_0320_Ou_0369=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMSDePara").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMSDePara").ToString.Trim <> IIf(chkRegimeEspecialICMSDePara.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "RegimeEspecialICMSDePara_0320_Ou_0369=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMSDePara").ToString.Trim & "|"
            End If

            ' RegimeEspecialICMS2 is logged under the label RegimeEspecial_0450_0470_ou_0550, and
            ' its date below under a matching label.
            sCamposPreenchidos = sCamposPreenchidos & "RegimeEspecial_0450_0470_ou_0550=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS2").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS2").ToString.Trim <> IIf(chkRegimeEspecialICMS2.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "RegimeEspecial_0450_0470_ou_0550=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeEspecialICMS2").ToString.Trim & "|"
            End If

            ' The stored date is always recorded among the filled fields. Whether it is also
            ' recorded as changed depends on the three nested checks that follow.
            sCamposPreenchidos = sCamposPreenchidos & "DataRegimeEspecialICMS_0450_0470_ou_0550=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("DataRegimeEspecialICMS2").ToString.Trim & "|"
            ' "  /  /" is the text of the empty date mask. When the form date is blank, no change
            ' is logged, even if the table holds a date.
            If txtDataRegimeEspecialICMS2.Text <> "  /  /" Then
                ' An empty stored date is also skipped, so filling a date that was blank before is
                ' not logged as a change.
                If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("DataRegimeEspecialICMS2").ToString.Trim <> "" Then
                    ' Both sides are converted with CDate, so they are compared as dates, not
                    ' text. A stored value whose text carries a midnight time equals a form text
                    ' with only day, month and year. CDate raises an exception if either text is
                    ' not a valid date.
                    If CDate(dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("DataRegimeEspecialICMS2").ToString.Trim) <> CDate(txtDataRegimeEspecialICMS2.Text.Trim) Then
                        sCamposAlterados = sCamposAlterados & "DataRegimeEspecialICMS_0450_0470_ou_0550=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("DataRegimeEspecialICMS2").ToString.Trim & "|"
                    End If
                End If
            End If

            ' RegimeBenefEspICMS is logged under the label AliqRegimeBenefEspICMSSaidas.
            sCamposPreenchidos = sCamposPreenchidos & "AliqRegimeBenefEspICMSSaidas=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeBenefEspICMS").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeBenefEspICMS").ToString.Trim <> IIf(chkRegimeBenefEspICMS.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "AliqRegimeBenefEspICMSSaidas=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegimeBenefEspICMS").ToString.Trim & "|"
            End If

            ' The value read here comes through the alias defined in the select, so a rename in
            ' the select must be made here too.
            sCamposPreenchidos = sCamposPreenchidos & "ProdInsConsICMS=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ProdInsConsICMS").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ProdInsConsICMS").ToString.Trim <> IIf(chkProdInsConsICMS.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "ProdInsConsICMS=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ProdInsConsICMS").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "RegraCestaBasicaRJ=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegraCestaBasicaRJ").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegraCestaBasicaRJ").ToString.Trim <> IIf(ChkRegraCestaBasicaRJ.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "RegraCestaBasicaRJ=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("RegraCestaBasicaRJ").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "GeraCreditoCombustivel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("GeraCreditoCombustivel").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("GeraCreditoCombustivel").ToString.Trim <> IIf(chkGeraCreditoCombustivel.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "GeraCreditoCombustivel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("GeraCreditoCombustivel").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "ApuracaoCentralizada=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ApuracaoCentralizada").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ApuracaoCentralizada").ToString.Trim <> IIf(chkApuracaoCentralizada.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "ApuracaoCentralizada=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("ApuracaoCentralizada").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CentralizaValores=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CentralizaValores").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CentralizaValores").ToString.Trim <> IIf(chkCentralizaValores.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "CentralizaValores=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CentralizaValores").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IgnorarSPEDSefaz=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnorarSPEDSefaz").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnorarSPEDSefaz").ToString.Trim <> IIf(chkIgnorarSPEDSefaz.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IgnorarSPEDSefaz=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IgnorarSPEDSefaz").ToString.Trim & "|"
            End If

            ' The grant flag and its two validity dates below are logged independently. A changed
            ' flag with unchanged dates records only the flag.
            sCamposPreenchidos = sCamposPreenchidos & "CreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CreditoOutorgado").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CreditoOutorgado").ToString.Trim <> IIf(chkCreditoOutorgado.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "CreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CreditoOutorgado").ToString.Trim & "|"
            End If

            ' This date follows the same three-step rule as the regime date: skipped when the mask
            ' is empty or the stored value is blank, otherwise compared with CDate.
            sCamposPreenchidos = sCamposPreenchidos & "VigenciaInicialCreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialCreditoOutorgado").ToString.Trim & "|"
            If txtVigenciaInicialCreditoOutorgado.Text <> "  /  /" Then
                If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialCreditoOutorgado").ToString.Trim <> "" Then
                    If CDate(dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialCreditoOutorgado").ToString.Trim) <> CDate(txtVigenciaInicialCreditoOutorgado.Text.Trim) Then
                        sCamposAlterados = sCamposAlterados & "VigenciaInicialCreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialCreditoOutorgado").ToString.Trim & "|"
                    End If
                End If
            End If

            ' Same rule as the initial validity date. A blank form field hides any stored end date
            ' from the changed list.
            sCamposPreenchidos = sCamposPreenchidos & "VigenciaFinalCreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalCreditoOutorgado").ToString.Trim & "|"
            If txtVigenciaFinalCreditoOutorgado.Text <> "  /  /" Then
                If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalCreditoOutorgado").ToString.Trim <> "" Then
                    If CDate(dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalCreditoOutorgado").ToString.Trim) <> CDate(txtVigenciaFinalCreditoOutorgado.Text.Trim) Then
                        sCamposAlterados = sCamposAlterados & "VigenciaFinalCreditoOutorgado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalCreditoOutorgado").ToString.Trim & "|"
                    End If
                End If
            End If

            ' The credit limit is stored as an S/N flag like the other checkboxes, with its own
            ' pair of validity dates following.
            sCamposPreenchidos = sCamposPreenchidos & "LimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LimiteCredito").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LimiteCredito").ToString.Trim <> IIf(chkLimiteCredito.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "LimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LimiteCredito").ToString.Trim & "|"
            End If

            ' Same masked-date rule as above. Only a stored and a typed date that are both present
            ' can produce a change entry.
            sCamposPreenchidos = sCamposPreenchidos & "VigenciaInicialLimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialLimiteCredito").ToString.Trim & "|"
            If txtVigenciaInicialLimiteCredito.Text <> "  /  /" Then
                If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialLimiteCredito").ToString.Trim <> "" Then
                    If CDate(dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialLimiteCredito").ToString.Trim) <> CDate(txtVigenciaInicialLimiteCredito.Text.Trim) Then
                        sCamposAlterados = sCamposAlterados & "VigenciaInicialLimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaInicialLimiteCredito").ToString.Trim & "|"
                    End If
                End If
            End If

            ' Same masked-date rule. Clearing this field on the form is never logged as a change.
            sCamposPreenchidos = sCamposPreenchidos & "VigenciaFinalLimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalLimiteCredito").ToString.Trim & "|"
            If txtVigenciaFinalLimiteCredito.Text <> "  /  /" Then
                If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalLimiteCredito").ToString.Trim <> "" Then
                    If CDate(dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalLimiteCredito").ToString.Trim) <> CDate(txtVigenciaFinalLimiteCredito.Text.Trim) Then
                        sCamposAlterados = sCamposAlterados & "VigenciaFinalLimiteCredito=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("VigenciaFinalLimiteCredito").ToString.Trim & "|"
                    End If
                End If
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IncluirIPISTLivroFiscalRJ=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirIPISTLivroFiscalRJ").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirIPISTLivroFiscalRJ").ToString.Trim <> IIf(chkIncluirIPISTLivroFiscalRJ.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IncluirIPISTLivroFiscalRJ=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirIPISTLivroFiscalRJ").ToString.Trim & "|"
            End If

            ' The next two flags follow the plain checkbox pattern, with "S" for checked and "N"
            ' for unchecked.
            sCamposPreenchidos = sCamposPreenchidos & "AjusteUnidC220=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("AjusteUnidC220").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("AjusteUnidC220").ToString.Trim <> IIf(chkAjusteUnidC220.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "AjusteUnidC220=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("AjusteUnidC220").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "LiminarEnergia=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LiminarEnergia").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LiminarEnergia").ToString.Trim <> IIf(chkLiminarEnergia.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "LiminarEnergia=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("LiminarEnergia").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "flagGeraNCM_Branco_TipoItemUsoConsumo=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("flagGeraNCM_Branco_TipoItemUsoConsumo").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("flagGeraNCM_Branco_TipoItemUsoConsumo").ToString.Trim <> IIf(chkflagGeraNCM_Branco_TipoItemUsoConsumo.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "flagGeraNCM_Branco_TipoItemUsoConsumo=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("flagGeraNCM_Branco_TipoItemUsoConsumo").ToString.Trim & "|"
            End If

            ' The three radio buttons are turned into one letter: "N" for no calculation, "A" for
            ' the previous period, and "P" otherwise. If neither of the first two is checked, the
            ' result is "P" whatever the third button shows.
            Dim sCriterioPeriodoCalculoBlocoG As String = ""
            If rdbBlocoGNaoCalcula.Checked = True Then
                sCriterioPeriodoCalculoBlocoG = "N"
            Else
                If rdbBlocoGPeriodoAnterior.Checked = True Then
                    sCriterioPeriodoCalculoBlocoG = "A"
                Else
                    sCriterioPeriodoCalculoBlocoG = "P"
                End If
            End If
            ' The stored letter is logged as filled. It is logged as changed when it differs from
            ' the letter derived above, for example stored "A" with the first radio checked gives
            ' "N" and records "CriterioPeriodoCalculoBlocoG=A|".
            sCamposPreenchidos = sCamposPreenchidos & "CriterioPeriodoCalculoBlocoG=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CriterioPeriodoCalculoBlocoG").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CriterioPeriodoCalculoBlocoG").ToString.Trim <> sCriterioPeriodoCalculoBlocoG Then
                sCamposAlterados = sCamposAlterados & "CriterioPeriodoCalculoBlocoG=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CriterioPeriodoCalculoBlocoG").ToString.Trim & "|"
            End If


            ' The intervention flags use the plain S/N checkbox pattern. Some of their controls
            ' carry a chk prefix and others a ckb prefix.
            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoCSTProduto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCSTProduto").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCSTProduto").ToString.Trim <> IIf(chkIntervencaoCSTProduto.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoCSTProduto=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCSTProduto").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoCFOPTipoItem=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItem").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItem").ToString.Trim <> IIf(chkIntervencaoCFOPTipoItem.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoCFOPTipoItem=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItem").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoCFOPTipoItemSaida=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItemSaida").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItemSaida").ToString.Trim <> IIf(chkIntervencaoCFOPTipoItemSaida.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoCFOPTipoItemSaida=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoCFOPTipoItemSaida").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoValorContabilDiferente=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoValorContabilDiferente").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoValorContabilDiferente").ToString.Trim <> IIf(chkIntervencaoValorContabilDiferente.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoValorContabilDiferente=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoValorContabilDiferente").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoAtividadeEmBranco=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoAtividadeEmBranco").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoAtividadeEmBranco").ToString.Trim <> IIf(ckbIntervencaoAtividadeEmBranco.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoAtividadeEmBranco=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoAtividadeEmBranco").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoIEParticipanteDivergeIEXML=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoIEParticipanteDivergeIEXML").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoIEParticipanteDivergeIEXML").ToString.Trim <> IIf(ckbIntervencaoIEParticipanteDivergeIEXML.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoIEParticipanteDivergeIEXML=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoIEParticipanteDivergeIEXML").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "IntervencaoTamanhoIEParticipanteDivergenteUF=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoTamanhoIEParticipanteDivergenteUF").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoTamanhoIEParticipanteDivergenteUF").ToString.Trim <> IIf(ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IntervencaoTamanhoIEParticipanteDivergenteUF=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IntervencaoTamanhoIEParticipanteDivergenteUF").ToString.Trim & "|"
            End If

            ' Only the first character of the combo text is compared. A combo text beginning with
            ' "S" is compared as "S", so the stored column holds a single-letter code.
            sCamposPreenchidos = sCamposPreenchidos & "FlagAjustePerdaMesPosterior=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("FlagAjustePerdaMesPosterior").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("FlagAjustePerdaMesPosterior").ToString.Trim <> Mid(cmbCacularAjusteInventario2.Text, 1, 1) Then
                sCamposAlterados = sCamposAlterados & "FlagAjustePerdaMesPosterior=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("FlagAjustePerdaMesPosterior").ToString.Trim & "|"
            End If

            ' Same first-character rule as the previous combo: the stored value must be one letter
            ' that matches how the combo's entries begin.
            sCamposPreenchidos = sCamposPreenchidos & "PermiteCalculoInventario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("PermiteCalculoInventario").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("PermiteCalculoInventario").ToString.Trim <> Mid(cmbPermiteCalculoInventario.Text, 1, 1) Then
                sCamposAlterados = sCamposAlterados & "PermiteCalculoInventario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("PermiteCalculoInventario").ToString.Trim & "|"
            End If

            ' A free-text account code, compared after trimming both sides.
            sCamposPreenchidos = sCamposPreenchidos & "CContabilInventario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CContabilInventario").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CContabilInventario").ToString.Trim <> txtCContabilInventario.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CContabilInventario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CContabilInventario").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "Vl_Padrao_Divergencia=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Vl_Padrao_Divergencia").ToString.Trim & "|"
            ' This value is compared as text with the control's untrimmed text, so surrounding
            ' spaces count as a change. Two texts for the same amount, such as "1,5" and "1,50",
            ' also differ.
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Vl_Padrao_Divergencia").ToString.Trim <> txtVL_PADRAO_DIVERGENCIA.Text Then
                sCamposAlterados = sCamposAlterados & "Vl_Padrao_Divergencia=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("Vl_Padrao_Divergencia").ToString.Trim & "|"
            End If

            ' This flag is separate from IncluirIPISTLivroFiscalRJ above. The two are stored and
            ' compared independently.
            sCamposPreenchidos = sCamposPreenchidos & "IncluirSTLivroFiscal=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirSTLivroFiscal").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirSTLivroFiscal").ToString.Trim <> IIf(ChkIncluirSTLivroFiscal.Checked = True, "S", "N") Then
                sCamposAlterados = sCamposAlterados & "IncluirSTLivroFiscal=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("IncluirSTLivroFiscal").ToString.Trim & "|"
            End If

            ' The three generic codes are plain text fields, compared after trimming. A stored
            ' NULL equals an empty textbox because both become "".
            sCamposPreenchidos = sCamposPreenchidos & "CodigoGenericoNFServico=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServico").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServico").ToString.Trim <> txtCodigoGenericoNFServico.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CodigoGenericoNFServico=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServico").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CodigoGenericoNFServicoContratado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServicoContratado").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServicoContratado").ToString.Trim <> txtCodigoGenericoNFServicoContratado.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CodigoGenericoNFServicoContratado=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoNFServicoContratado").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CodigoGenericoCTEOS=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoCTEOS").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoCTEOS").ToString.Trim <> txtCodigoGenericoCTEOS.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CodigoGenericoCTEOS=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoGenericoCTEOS").ToString.Trim & "|"
            End If

            ' The user and contributor codes and the three responsible-person fields are plain
            ' text fields, trimmed on both sides.
            sCamposPreenchidos = sCamposPreenchidos & "CodigoUsuario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoUsuario").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoUsuario").ToString.Trim <> txtCodigoUsuario.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CodigoUsuario=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoUsuario").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CodigoContribuinte=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoContribuinte").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoContribuinte").ToString.Trim <> txtCodigoContribuinte.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CodigoContribuinte=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CodigoContribuinte").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "CpfResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CpfResponsavel").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CpfResponsavel").ToString.Trim <> txtCpfResponsavel.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "CpfResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("CpfResponsavel").ToString.Trim & "|"
            End If

            sCamposPreenchidos = sCamposPreenchidos & "NomeResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("NomeResponsavel").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("NomeResponsavel").ToString.Trim <> txtNomeResponsavel.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "NomeResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("NomeResponsavel").ToString.Trim & "|"
            End If

            ' This is the last pair. Each pair ends with "|", so both strings always end with a
            ' separator when not empty.
            sCamposPreenchidos = sCamposPreenchidos & "EMailResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("EMailResponsavel").ToString.Trim & "|"
            If dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("EMailResponsavel").ToString.Trim <> txtEMailResponsavel.Text.Trim Then
                sCamposAlterados = sCamposAlterados & "EMailResponsavel=" & dsGravaCampo.Tables("CaixaEntrada").Rows(iCt).Item("EMailResponsavel").ToString.Trim & "|"
            End If

        Next iCt

        ' Every appended entry contains at least "name=|", so any difference makes this test true.
        ' An unchanged record writes no log row.
        If sCamposAlterados.Trim.Length > 0 Then
            ' Fill has already closed the connection it opened, so it has to be opened here before
            ' ExecuteNonQuery. The check avoids opening an already open connection.
            If cnGravaCampo.State = ConnectionState.Closed Then
                cnGravaCampo.Open()
            End If

            ' The log row keeps who made the change, when, which record and which tab, plus the
            ' full snapshot and the list of changed old values.
            sSQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("

            sSQL = sSQL & "Usuario,"
            sSQL = sSQL & "DataHora,"
            sSQL = sSQL & "CaixaEntrada,"
            sSQL = sSQL & "Aba,"
            sSQL = sSQL & "TodosCamposSalvos,"
            sSQL = sSQL & "CamposAlterados"

            sSQL = sSQL & ") values ("

            sSQL = sSQL & "?" & ","
            ' The timestamp comes from the database server's clock through GETDATE(), not from the
            ' client machine.
            sSQL = sSQL & "GETDATE()" & ","
            sSQL = sSQL & "?" & ","
            ' The tab name is written into the SQL text through aspas rather than bound as a
            ' parameter, so it leaves only four ? markers to fill.
            sSQL = sSQL & aspas("tabDadosSPEDSefaz") & ","
            sSQL = sSQL & "?" & ","
            sSQL = sSQL & "?"

            sSQL = sSQL & ")"

            ' The same command object is reused. Its text now holds the insert, so it cannot run
            ' the select again without being rebuilt.
            cmdGravaCampo.CommandText = sSQL
            ' Clearing is required. Otherwise the Identificacao parameter from the select would
            ' stay first and shift every positional value onto the wrong column.
            cmdGravaCampo.Parameters.Clear()
            ' These four values must be added in the same order as the four ? markers: user,
            ' record, snapshot, changes.
            cmdGravaCampo.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            cmdGravaCampo.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            ' The snapshot holds every field read, changed or not, so the log shows the full
            ' stored state next to the changed subset.
            cmdGravaCampo.Parameters.AddWithValue("@TodosCamposSalvos", sCamposPreenchidos)
            cmdGravaCampo.Parameters.AddWithValue("@CamposAlterados", sCamposAlterados)
            Try
                ' An exception from the insert passes through to the caller after the Finally
                ' block has run, so the caller does not receive the return value.
                cmdGravaCampo.ExecuteNonQuery()
            Finally
                ' The connection is closed again after the insert, also when it fails. The command
                ' object stays usable, though its text and parameters now belong to the insert, not
                ' the select.
                If cnGravaCampo.State = ConnectionState.Open Then
                    cnGravaCampo.Close()
                End If
            End Try
        End If

        ' This is the same string that was logged, so a caller can test it for emptiness to know
        ' whether anything differed.
        Return sCamposAlterados

    End Function

End Class
