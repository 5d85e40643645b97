' Records who changed the integration settings of one inbox record, and which values they changed.
' It loads the stored settings row whose Identificacao matches txtIdentificacao and compares each
' column with the current value of its form control. It builds two pipe-delimited strings: one
' snapshot of every stored value, and one holding only the stored (old) values that differ from
' the form. When at least one value differs, it writes one row to
' TORROREXCaixaEntrada_LogAlteracao and returns the changed string. It reads the stored values to
' compare against, so it must run before the form's values are written to TORROREXCaixaEntrada;
' run afterwards, nothing differs and nothing is logged.
Imports System.Data.OleDb

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the "Field=oldValue|" list of changed fields, or an empty string when no stored row
    ''' is found or no field differs. In both of those cases nothing is inserted.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosIntegracao() As String
        Dim PreencheCaixaEntrada As OleDbDataAdapter
        Dim cmdComandoCaixaEntrada As New OleDbCommand()
        ' One connection is used for both the SELECT and the log INSERT. The same command object
        ' is reused for both by replacing its text and parameters.
        Dim dtSConnect As New OleDbConnection
        PreencheCaixaEntrada = New OleDbDataAdapter
        Dim dtsCaixaEntrada As DataSet
        Dim ComandoSQL As String = ""
        Dim CamposSalvos As String
        Dim CamposAlterados As String

        ' The connection string comes from application settings, so the inbox table and the log
        ' table must live in the same database.
        dtSConnect.ConnectionString = My.Settings.ConnectionStringDB
        cmdComandoCaixaEntrada.Connection = dtSConnect
        dtsCaixaEntrada = New DataSet

        ' Both accumulators start empty. An empty CamposAlterados after the loop is what
        ' suppresses the log insert.
        CamposSalvos = ""
        CamposAlterados = ""

        ' Each column read here must have a matching control comparison in the loop below. A
        ' column added here but not to the loop is fetched and never logged.
        ComandoSQL = "select "
        ComandoSQL += " UsuarioSefaz,"
        ComandoSQL += " SenhaSefaz,"
        ComandoSQL += " CategoriaUsuarioSefaz,"
        ComandoSQL += " CodigoServicoISS,"
        ComandoSQL += " InscricaoMunicipal,"
        ComandoSQL += " SerieRPS,"
        ComandoSQL += " CFOPIsentasTrib,"
        ComandoSQL += " CFOPSubs,"
        ComandoSQL += " CaixaEntradaBaseRelacionaProduto,"
        ComandoSQL += " DefaulUsoNFEntrada,"
        ComandoSQL += " VinculaManifestacaoValidacao,"
        ComandoSQL += " LimiteDiasManifestValidEstadual,"
        ComandoSQL += " LimiteDiasManifestValidInterEstadual,"
        ComandoSQL += " DiasManifestNRealizadaEstadual,"
        ComandoSQL += " DiasManifestNRealizadaInterEstadual,"
        ComandoSQL += " FlagCod9999,"
        ComandoSQL += " ObrigatorioProdutoValidacao,"
        ComandoSQL += " BloqueiaSemGNRE,"
        ComandoSQL += " BloqueiaSemReferenciada,"
        ComandoSQL += " ObrigatorioValidarDuplicata,"
        ComandoSQL += " BloqueiaSemGNRE,"
        ComandoSQL += " BloqueiaProdutorRural,"
        ComandoSQL += " BloqueiaSemReferenciada,"
        ComandoSQL += " ImportarAutomaticoNoErroValidacao,"
        ComandoSQL += " ImportarNotasBarradasProxDiaUtil,"
        ComandoSQL += " RevalidarNotasJaImportadasTSPED,"
        ComandoSQL += " IgnorarZerosEsquerdaCodigoProduto,"
        ComandoSQL += " RegraConversaoCadProdutos,"
        ComandoSQL += " RegraConversaoCadProdutosSaida,"
        ComandoSQL += " IgnoraRegraImportacao,"
        ComandoSQL += " NomeRegraConversaoICMS,"
        ComandoSQL += " NomeRegraConversaoIPI,"
        ComandoSQL += " NomeRegraConversaoPISCOFINS,"
        ComandoSQL += " AliqPISDefault,"
        ComandoSQL += " AliqCOFINSDefault,"
        ComandoSQL += " ObrigatorioDigitarDataApuracao"
        ComandoSQL += " from TORROREXCaixaEntrada "
        ' OleDb binds by position, so this single ? receives the first parameter added to the
        ' command, whatever its name.
        ComandoSQL += " where Identificacao = ?"

        cmdComandoCaixaEntrada.CommandText = ComandoSQL
        ' The value is trimmed, so an identifier typed with surrounding spaces still matches the
        ' stored key. The same trimmed text is later logged as CaixaEntrada.
        cmdComandoCaixaEntrada.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        PreencheCaixaEntrada.SelectCommand = cmdComandoCaixaEntrada
        ' Fill opens the closed connection itself and closes it again when done, which is why the
        ' insert further down has to open it explicitly.
        PreencheCaixaEntrada.Fill(dtsCaixaEntrada, "CaixaEntrada")

        ' One pass per returned row. With no matching row the loop body never runs. If several
        ' rows matched, their values would be appended one after another into the same two
        ' strings.
        For c As Integer = 0 To dtsCaixaEntrada.Tables("CaixaEntrada").Rows.Count - 1
            ' Each field follows one pattern: always append "Name=stored|" to the snapshot, then
            ' append the same stored text to the change list when it differs from the control. For
            ' example, stored "abc" with the textbox holding "abd" adds "UsuarioSefaz=abc|" to
            ' both strings. The log therefore keeps the value before the edit, not the new one.
            CamposSalvos &= "UsuarioSefaz=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("UsuarioSefaz").ToString.Trim & "|"
            ' ToString on a database NULL yields an empty string, so a NULL column and an empty
            ' textbox compare equal and are not reported as a change.
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("UsuarioSefaz").ToString.Trim <> txtUsuarioSefaz.Text.Trim Then
                CamposAlterados &= "UsuarioSefaz=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("UsuarioSefaz").ToString.Trim & "|"
            End If
            ' The password is never written in clear. The snapshot always shows a fixed mask, and
            ' the real stored value is used only for the comparison. A change is logged only as
            ' the masked marker, with no old value.
            CamposSalvos &= "SenhaSefaz=*****|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("SenhaSefaz").ToString.Trim <> txtSenhaSefaz.Text.Trim Then
                CamposAlterados &= "SenhaSefaz=*****|"
            End If
            ' Combo-bound fields compare against the combo's displayed text, not a selected index
            ' or value. Whatever text the combo shows is what gets matched against the stored
            ' column.
            CamposSalvos &= "CategoriaUsuarioSefaz=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CategoriaUsuarioSefaz").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CategoriaUsuarioSefaz").ToString.Trim <> cmbCategoriaUsuarioSefaz.Text.Trim Then
                CamposAlterados &= "CategoriaUsuarioSefaz=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CategoriaUsuarioSefaz").ToString.Trim & "|"
            End If
            CamposSalvos &= "CodigoServicoISS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CodigoServicoISS").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CodigoServicoISS").ToString.Trim <> txtCodigoServicoISS.Text.Trim Then
                CamposAlterados &= "CodigoServicoISS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CodigoServicoISS").ToString.Trim & "|"
            End If
            CamposSalvos &= "InscricaoMunicipal=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("InscricaoMunicipal").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("InscricaoMunicipal").ToString.Trim <> txtInscricaoMunicipal.Text.Trim Then
                CamposAlterados &= "InscricaoMunicipal=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("InscricaoMunicipal").ToString.Trim & "|"
            End If
            CamposSalvos &= "SerieRPS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("SerieRPS").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("SerieRPS").ToString.Trim <> txtSerieRPS.Text.Trim Then
                CamposAlterados &= "SerieRPS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("SerieRPS").ToString.Trim & "|"
            End If
            ' The two CFOP fields are compared as plain trimmed text. No numeric or list
            ' normalisation is applied, so differently spaced or ordered entries count as a
            ' change.
            CamposSalvos &= "CFOPIsentasTrib=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPIsentasTrib").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPIsentasTrib").ToString.Trim <> txtCFOPIsentasTrib.Text.Trim Then
                CamposAlterados &= "CFOPIsentasTrib=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPIsentasTrib").ToString.Trim & "|"
            End If
            CamposSalvos &= "CFOPSubs=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPSubs").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPSubs").ToString.Trim <> txtCFOPSubs.Text.Trim Then
                CamposAlterados &= "CFOPSubs=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CFOPSubs").ToString.Trim & "|"
            End If
            CamposSalvos &= "CaixaEntradaBaseRelacionaProduto=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CaixaEntradaBaseRelacionaProduto").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CaixaEntradaBaseRelacionaProduto").ToString.Trim <> txtCaixaEntradaBaseRelacionaProduto.Text.Trim Then
                CamposAlterados &= "CaixaEntradaBaseRelacionaProduto=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("CaixaEntradaBaseRelacionaProduto").ToString.Trim & "|"
            End If
            ' The combo text here is compared untrimmed, while the stored value is trimmed. Both
            ' sides must match character for character to count as unchanged.
            CamposSalvos &= "DefaulUsoNFEntrada=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DefaulUsoNFEntrada").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DefaulUsoNFEntrada").ToString.Trim <> cmbDefaulUsoNFEntrada.Text Then
                CamposAlterados &= "DefaulUsoNFEntrada=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DefaulUsoNFEntrada").ToString.Trim & "|"
            End If
            CamposSalvos &= "VinculaManifestacaoValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("VinculaManifestacaoValidacao").ToString.Trim & "|"
            ' Only the first character of the combo text is compared. For example, a combo showing
            ' "Xyz" is checked against a stored "X", so the stored column is expected to hold that
            ' single leading character.
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("VinculaManifestacaoValidacao").ToString.Trim <> Mid(cmbValidacaoManifestacao.Text, 1, 1) Then
                CamposAlterados &= "VinculaManifestacaoValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("VinculaManifestacaoValidacao").ToString.Trim & "|"
            End If
            ' The day-limit fields are compared as trimmed text, not as numbers. A stored "5"
            ' against a typed "05" is reported as a change.
            CamposSalvos &= "LimiteDiasManifestValidEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidEstadual").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidEstadual").ToString.Trim <> txtLimiteDiasManifestValidEstadual.Text.Trim Then
                CamposAlterados &= "LimiteDiasManifestValidEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidEstadual").ToString.Trim & "|"
            End If
            CamposSalvos &= "LimiteDiasManifestValidInterEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidInterEstadual").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidInterEstadual").ToString.Trim <> txtLimiteDiasManifestValidInterEstadual.Text.Trim Then
                CamposAlterados &= "LimiteDiasManifestValidInterEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("LimiteDiasManifestValidInterEstadual").ToString.Trim & "|"
            End If

            ' Both "days not performed" counters use the same textual comparison as the day limits
            ' above.
            CamposSalvos &= "DiasManifestNRealizadaEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaEstadual").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaEstadual").ToString.Trim <> txtDiasManifestNRealizadaEstadual.Text.Trim Then
                CamposAlterados &= "DiasManifestNRealizadaEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaEstadual").ToString.Trim & "|"
            End If
            CamposSalvos &= "DiasManifestNRealizadaInterEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaInterEstadual").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaInterEstadual").ToString.Trim <> txtDiasManifestNRealizadaInterEstadual.Text.Trim Then
                CamposAlterados &= "DiasManifestNRealizadaInterEstadual=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("DiasManifestNRealizadaInterEstadual").ToString.Trim & "|"
            End If
            ' Checkbox fields map the check state to "S" when checked and "N" otherwise before
            ' comparing. A stored "N" with the box ticked is therefore logged as "FlagCod9999=N|".
            ' Any stored value other than "S" or "N", including empty, always counts as changed.
            CamposSalvos &= "FlagCod9999=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("FlagCod9999").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("FlagCod9999").ToString.Trim <> IIf(chkFlagCod9999.Checked, "S", "N") Then
                CamposAlterados &= "FlagCod9999=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("FlagCod9999").ToString.Trim & "|"
            End If
            ' This column is read last in the SELECT but compared here among the flags. The
            ' position in the log string follows the order of these blocks, not the column order
            ' of the query.
            CamposSalvos &= "ObrigatorioDigitarDataApuracao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioDigitarDataApuracao").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioDigitarDataApuracao").ToString.Trim <> IIf(chkObrigatorioDigitarDataApuracao.Checked, "S", "N") Then
                CamposAlterados &= "ObrigatorioDigitarDataApuracao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioDigitarDataApuracao").ToString.Trim & "|"
            End If
            ' The product-validation flag is converted with the same "S"/"N" mapping as every
            ' other checkbox below.
            CamposSalvos &= "ObrigatorioProdutoValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioProdutoValidacao").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioProdutoValidacao").ToString.Trim <> IIf(chkObrigatorioProdutoValidacao.Checked, "S", "N") Then
                CamposAlterados &= "ObrigatorioProdutoValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioProdutoValidacao").ToString.Trim & "|"
            End If
            CamposSalvos &= "BloqueiaSemGNRE=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemGNRE").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemGNRE").ToString.Trim <> IIf(chkBloqueiaSemGNRE.Checked, "S", "N") Then
                CamposAlterados &= "BloqueiaSemGNRE=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemGNRE").ToString.Trim & "|"
            End If
            CamposSalvos &= "BloqueiaSemReferenciada=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemReferenciada").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemReferenciada").ToString.Trim <> IIf(chkBloqueiaSemReferenciada.Checked, "S", "N") Then
                CamposAlterados &= "BloqueiaSemReferenciada=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaSemReferenciada").ToString.Trim & "|"
            End If
            CamposSalvos &= "ObrigatorioValidarDuplicata=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioValidarDuplicata").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioValidarDuplicata").ToString.Trim <> IIf(chkObrigatorioValidarDuplicata.Checked, "S", "N") Then
                CamposAlterados &= "ObrigatorioValidarDuplicata=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ObrigatorioValidarDuplicata").ToString.Trim & "|"
            End If
            ' Each blocking flag is checked against its own checkbox with the same "S"/"N"
            ' mapping.
            CamposSalvos &= "BloqueiaProdutorRural=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaProdutorRural").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaProdutorRural").ToString.Trim <> IIf(chkBloqueiaProdutorRural.Checked, "S", "N") Then
                CamposAlterados &= "BloqueiaProdutorRural=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("BloqueiaProdutorRural").ToString.Trim & "|"
            End If
            CamposSalvos &= "ImportarAutomaticoNoErroValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarAutomaticoNoErroValidacao").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarAutomaticoNoErroValidacao").ToString.Trim <> IIf(chkImportarAutomaticoNoErroValidacao.Checked, "S", "N") Then
                CamposAlterados &= "ImportarAutomaticoNoErroValidacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarAutomaticoNoErroValidacao").ToString.Trim & "|"
            End If
            ' This checkbox is named with a ckb prefix rather than chk. It is still mapped to
            ' "S"/"N" like the others.
            CamposSalvos &= "ImportarNotasBarradasProxDiaUtil=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarNotasBarradasProxDiaUtil").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarNotasBarradasProxDiaUtil").ToString.Trim <> IIf(ckbImportarNotasBarradasProxDiaUtil.Checked, "S", "N") Then
                CamposAlterados &= "ImportarNotasBarradasProxDiaUtil=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("ImportarNotasBarradasProxDiaUtil").ToString.Trim & "|"
            End If
            CamposSalvos &= "RevalidarNotasJaImportadasTSPED=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RevalidarNotasJaImportadasTSPED").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RevalidarNotasJaImportadasTSPED").ToString.Trim <> IIf(chkRevalidarNotasJaImportadasTSPED.Checked, "S", "N") Then
                CamposAlterados &= "RevalidarNotasJaImportadasTSPED=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RevalidarNotasJaImportadasTSPED").ToString.Trim & "|"
            End If
            ' Leading zeros are not stripped here. The flag is only compared as "S"/"N" against
            ' the checkbox.
            CamposSalvos &= "IgnorarZerosEsquerdaCodigoProduto=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnorarZerosEsquerdaCodigoProduto").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnorarZerosEsquerdaCodigoProduto").ToString.Trim <> IIf(chkIgnorarZerosEsquerdaCodigoProduto.Checked, "S", "N") Then
                CamposAlterados &= "IgnorarZerosEsquerdaCodigoProduto=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnorarZerosEsquerdaCodigoProduto").ToString.Trim & "|"
            End If
            ' The stored value is compared with the raw, untrimmed combo text, so the displayed
            ' text must match the stored rule name exactly.
            CamposSalvos &= "RegraConversaoCadProdutos=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutos").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutos").ToString.Trim <> cmbRegraConversaoCadProdutos.Text Then
                CamposAlterados &= "RegraConversaoCadProdutos=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutos").ToString.Trim & "|"
            End If
            CamposSalvos &= "RegraConversaoCadProdutosSaida=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutosSaida").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutosSaida").ToString.Trim <> cmbRegraConversaoCadProdutosSaida.Text.Trim Then
                CamposAlterados &= "RegraConversaoCadProdutosSaida=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("RegraConversaoCadProdutosSaida").ToString.Trim & "|"
            End If
            ' The ignore-rule checkbox follows the same "S"/"N" mapping as the other flags.
            CamposSalvos &= "IgnoraRegraImportacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnoraRegraImportacao").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnoraRegraImportacao").ToString.Trim <> IIf(chkIgnoraRegraImportacao.Checked, "S", "N") Then
                CamposAlterados &= "IgnoraRegraImportacao=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("IgnoraRegraImportacao").ToString.Trim & "|"
            End If
            ' The three tax conversion rule names are compared with trimmed combo text, so
            ' surrounding spaces in the combo do not count as a change.
            CamposSalvos &= "NomeRegraConversaoICMS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoICMS").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoICMS").ToString.Trim <> cmbNomeRegraConversaoICMS.Text.Trim Then
                CamposAlterados &= "NomeRegraConversaoICMS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoICMS").ToString.Trim & "|"
            End If
            CamposSalvos &= "NomeRegraConversaoIPI=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoIPI").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoIPI").ToString.Trim <> cmbNomeRegraConversaoIPI.Text.Trim Then
                CamposAlterados &= "NomeRegraConversaoIPI=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoIPI").ToString.Trim & "|"
            End If
            CamposSalvos &= "NomeRegraConversaoPISCOFINS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoPISCOFINS").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoPISCOFINS").ToString.Trim <> cmbNomeRegraConversaoPISCOFINS.Text.Trim Then
                CamposAlterados &= "NomeRegraConversaoPISCOFINS=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("NomeRegraConversaoPISCOFINS").ToString.Trim & "|"
            End If

            ' The default rates are compared as text, so formatting matters. A stored "1.65"
            ' against a typed "1,65" or "1.650" is reported as changed even when the numeric value
            ' is the same.
            CamposSalvos &= "AliqPISDefault=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqPISDefault").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqPISDefault").ToString.Trim <> txtAliqPISDefault.Text.Trim Then
                CamposAlterados &= "AliqPISDefault=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqPISDefault").ToString.Trim & "|"
            End If
            ' This is the last field of each row. After the loop, the snapshot holds every field
            ' in block order, each ending in "|".
            CamposSalvos &= "AliqCOFINSDefault=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqCOFINSDefault").ToString.Trim & "|"
            If dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqCOFINSDefault").ToString.Trim <> txtAliqCOFINSDefault.Text.Trim Then
                CamposAlterados &= "AliqCOFINSDefault=" & dtsCaixaEntrada.Tables("CaixaEntrada").Rows(c).Item("AliqCOFINSDefault").ToString.Trim & "|"
            End If

        Next c

        ' The log row is written only when at least one field differed. Opening the settings and
        ' saving without edits leaves no log entry.
        If CamposAlterados.Trim.Length > 0 Then

            ' The connection is expected to be closed here because Fill closed it again. The check
            ' also avoids opening a connection that is already open, which would throw.
            If dtSConnect.State = ConnectionState.Closed Then
                dtSConnect.Open()
            End If

            ComandoSQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            ComandoSQL &= "Usuario,"
            ComandoSQL &= "DataHora,"
            ComandoSQL &= "CaixaEntrada,"
            ComandoSQL &= "Aba,"
            ComandoSQL &= "TodosCamposSalvos,"
            ComandoSQL &= "CamposAlterados"
            ComandoSQL &= ") values ("
            ComandoSQL &= "?,"
            ' DataHora is taken from the database server's clock by GETDATE(), not from the client
            ' machine, so no parameter is bound for it.
            ComandoSQL &= "GETDATE(),"
            ComandoSQL &= "?,"
            ComandoSQL &= "?,"
            ComandoSQL &= "?,"
            ComandoSQL &= "?"
            ComandoSQL &= ")"
            cmdComandoCaixaEntrada.CommandText = ComandoSQL
            ' The SELECT's Identificacao parameter is still attached to the reused command.
            ' Without clearing it, that value would bind to the first ? (Usuario) and shift every
            ' later value by one slot.
            cmdComandoCaixaEntrada.Parameters.Clear()
            ' The logged user is the login stored in application settings, not a value read from
            ' the form.
            cmdComandoCaixaEntrada.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            cmdComandoCaixaEntrada.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            ' A fixed tab identifier marks these rows as coming from the integration-data tab, so
            ' other tabs can log to the same table and be told apart.
            cmdComandoCaixaEntrada.Parameters.AddWithValue("@Aba", "tabDadosIntegracao")
            ' The full snapshot is stored next to the change list, so a log row shows the complete
            ' stored state before the save, not just the differences.
            cmdComandoCaixaEntrada.Parameters.AddWithValue("@TodosCamposSalvos", CamposSalvos)
            cmdComandoCaixaEntrada.Parameters.AddWithValue("@CamposAlterados", CamposAlterados)
            ' Any insert failure propagates to the caller after the connection is closed. In that
            ' case the change list is not returned, and no partial log row is left by this code.
            Try
                cmdComandoCaixaEntrada.ExecuteNonQuery()
            Finally
                ' Closes the connection this method opened, on both success and failure, so the
                ' next call starts again from a closed connection.
                If dtSConnect.State = ConnectionState.Open Then
                    dtSConnect.Close()
                End If
            End Try
        End If

        ' The caller receives the old values of the changed fields, for example
        ' "SerieRPS=1|FlagCod9999=N|", or an empty string when nothing changed.
        Return CamposAlterados
    End Function


End Class
