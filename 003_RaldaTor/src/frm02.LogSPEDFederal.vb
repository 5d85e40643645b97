' Reads the saved SPED Federal settings for the entry named in txtIdentificacao, plus every row of
' the judicial-process table, and compares each stored value with what the form's controls now
' show. It builds two pipe-separated strings of "name=stored value|" pairs. Campos gets every
' stored value. CamposAlterados gets only the stored values that differ from the form. If any
' difference exists, both strings go into one row of the change-log table, with the user, the
' server time, the entry and the tab, and the differences string is returned. Changes can only
' show up while the stored row still holds its old values, so this has to run before the form's
' values are written back.
Imports System.Data.OleDb
Imports System.Web
Imports System.Linq
Imports System.Math
Imports HtmlAgilityPack
Imports TORROREXMonitorWebService
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class frm02
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the "name=old value|" pairs whose stored value differs from the form, or an empty
    ''' string when nothing differs. The returned values are the stored ones, not the values typed
    ''' in the form. One data adapter, one command and one connection serve both SELECTs and the
    ''' INSERT, so each new statement replaces CommandText and clears Parameters before it runs.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosSPEDFederal() As String

        ' X walks the rows of the entry table and Y walks the rows of the judicial-process table;
        ' both loops run zero times when their table is empty.
        Dim X As Integer
        Dim Y As Integer
        ' The adapter and the command are reused for every statement below. Stale parameters from
        ' an earlier statement would be sent with the next one unless they are cleared.
        Dim da As New OleDbDataAdapter
        Dim cm As New OleDbCommand
        Dim cn As New OleDbConnection
        Dim ds As New DataSet
        Dim sql As String
        ' Campos receives every stored field; CamposAlterados receives only the fields that
        ' differ. Both start empty and only grow by appending "name=value|".
        Dim Campos As String
        Dim CamposAlterados As String

        sql = ""
        ' Fill opens a closed connection and closes it again, so the two SELECTs need no explicit
        ' Open. Only the INSERT further down opens it.
        cn.ConnectionString = My.Settings.ConnectionStringDB
        cm.Connection = cn
        Campos = ""
        CamposAlterados = ""

        ' The column list fixes which names the loop below may read. A field read in the loop but
        ' missing here would make the row lookup throw.
        sql = "select "
        sql = sql & " IndAtivSPEDFederal,"
        sql = sql & " RegimeTributario,"
        sql = sql & " CodIncTrib,"
        sql = sql & " IndAproCred,"
        sql = sql & " CodTipoCont,"
        sql = sql & " CodContribuicao,"
        sql = sql & " IndAtivAnexo,"
        sql = sql & " SeparaDAS,"
        sql = sql & " FatorR,"
        ' Uses the SQL Server "alias = expression" form: the column returned as
        ' CNPJSimplesNacional carries the Identificacao value. The CNPJ comparison below is
        ' therefore made against the entry's own identifier.
        sql = sql & " CNPJSimplesNacional = identificacao,"
        sql = sql & " CPFResponsavelSimplesNacional,"
        sql = sql & " CodigoAcessoSimplesNacional,"
        sql = sql & " CodRecM205_12,"
        sql = sql & " CodRecM605_12,"
        sql = sql & " CodRecM205_08,"
        sql = sql & " CodRecM605_08,"
        sql = sql & " COD_CTA,"
        sql = sql & " PresuncaoIRPJComercio,"
        sql = sql & " PresuncaoIRPJServico,"
        sql = sql & " PresuncaoCSLL,"
        sql = sql & " Assumir70_PisCofins_ProdutorRural,"
        sql = sql & " IntervensaoEmissaoPropriaICMS,"
        sql = sql & " IntervensaoEmissaoPropriaPISCOFINS,"
        sql = sql & " ConsiderarIPInoPISCOFINS,"
        sql = sql & " BlocoP,"
        sql = sql & " COD_ATIV_ECON,"
        sql = sql & " LimparCOD_CTA,"
        sql = sql & " ConsiderarComoMatrizFederal,"
        sql = sql & " GerarCadastroTipoItemDefault,"
        sql = sql & " SATComVisaoXML,"
        sql = sql & " DesconsideraRateio,"
        sql = sql & " ConsideraBaseComoReceita,"
        sql = sql & " GerarEstornoDevulucaoVendas,"
        sql = sql & " BasePisCofinsXML,"
        sql = sql & " DeduzirICMSdePisConfinsNFEEntradas,"
        sql = sql & " DeduzirICMSdePisConfinsDevolucoesSaidas,"
        sql = sql & " DeduzirICMSdePisConfinsNFESaidas,"
        sql = sql & " DeduzirICMSdePisConfinsSATNFC,"
        sql = sql & " DeduzirICMSdePisConfinsECF,"
        sql = sql & " DeduzirICMSdePisConfinsCTESaidas,"
        sql = sql & " DeduzirICMSdePisConfinsDevolucoesEntradas,"
        sql = sql & " DetalharR1011,"
        sql = sql & " R1050_IND_AJ_BC,"
        sql = sql & " R1050_IND_APROP,"
        sql = sql & " R1050_NUM_REC,"
        sql = sql & " R1050_INFO_COMPL,"
        sql = sql & " NatRendPadraoR4080 "
        sql = sql & " from TORROREXCaixaEntrada "
        ' OleDb binds "?" placeholders by position, not by name, so the single parameter added
        ' below fills this one slot.
        sql = sql & " where Identificacao = ?"
        cm.CommandText = sql
        cm.Parameters.Clear()
        ' Trimmed so that surrounding spaces in the text box do not make the WHERE miss the row.
        ' If no row matches, the table is empty and nothing from this table is logged.
        cm.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        da.SelectCommand = cm
        ' The table name "CaixaEntrada" is the key used by every lookup in the first loop.
        da.Fill(ds, "CaixaEntrada")

        '----

        sql = "select "
        ' This query has no WHERE clause, so every judicial-process row in the table is fetched,
        ' not only rows tied to this entry.
        sql = sql & " NUM_PROC,"
        sql = sql & " ID_SEC_JUD,"
        sql = sql & " ID_VARA,"
        sql = sql & " IND_NAT_ACAO,"
        sql = sql & " DESC_DEC_JUD,"
        sql = sql & " VigenciaInicio,"
        sql = sql & " VigenciaFinal"
        sql = sql & " from cadastroProcessosjudiciais "
        cm.CommandText = sql
        ' Clears the Identificacao parameter left from the first query, since this statement has
        ' no placeholder.
        cm.Parameters.Clear()
        da.SelectCommand = cm
        ' Stored under the name "ProcessosJudicias". The second loop and the later row-count test
        ' must use this exact spelling.
        da.Fill(ds, "ProcessosJudicias")

        '----

        For X = 0 To ds.Tables("CaixaEntrada").Rows.Count - 1


            ' For each field, the stored value is first appended to Campos unconditionally and
            ' then compared with its control. Example: stored "1" and combo text "0 - ..." gives
            ' Campos "IndAtivSPEDFederal=1|", and because "1" differs from "0", CamposAlterados
            ' gets the same pair.
            Campos = Campos & "IndAtivSPEDFederal=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivSPEDFederal").ToString.Trim & "|"
            ' Only the first character of the combo's text is compared. A stored "2" therefore
            ' matches any display text that starts with "2", whatever follows it.
            If ds.Tables("CaixaEntrada").Rows(X)("IndAtivSPEDFederal").ToString.Trim <> Mid$(cmbIndAtivSPEDFederal.Text, 1, 1) Then
                CamposAlterados = CamposAlterados & "IndAtivSPEDFederal=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivSPEDFederal").ToString.Trim & "|"
            End If
            Campos = Campos & "RegimeTributario=" & ds.Tables("CaixaEntrada").Rows(X)("RegimeTributario").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("RegimeTributario").ToString.Trim <> Mid$(cmbRegimeTributario.Text, 1, 1) Then
                CamposAlterados = CamposAlterados & "RegimeTributario=" & ds.Tables("CaixaEntrada").Rows(X)("RegimeTributario").ToString.Trim & "|"
            End If
            Campos = Campos & "CodIncTrib=" & ds.Tables("CaixaEntrada").Rows(X)("CodIncTrib").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodIncTrib").ToString.Trim <> Mid$(cmbCodIncTrib.Text, 1, 1) Then
                CamposAlterados = CamposAlterados & "CodIncTrib=" & ds.Tables("CaixaEntrada").Rows(X)("CodIncTrib").ToString.Trim & "|"
            End If
            Campos = Campos & "IndAproCred=" & ds.Tables("CaixaEntrada").Rows(X)("IndAproCred").ToString.Trim & "|"
            ' When the combo shows no text, the comparison is skipped, so a stored IndAproCred is
            ' never reported as changed in that state. Otherwise the bound SelectedValue is
            ' compared, not the display text.
            If cmbIndAproCred.Text <> "" Then
                If ds.Tables("CaixaEntrada").Rows(X)("IndAproCred").ToString.Trim <> cmbIndAproCred.SelectedValue.ToString.Trim Then
                    CamposAlterados = CamposAlterados & "IndAproCred=" & ds.Tables("CaixaEntrada").Rows(X)("IndAproCred").ToString.Trim & "|"
                End If
            End If
            Campos = Campos & "CodTipoCont=" & ds.Tables("CaixaEntrada").Rows(X)("CodTipoCont").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodTipoCont").ToString.Trim <> Mid$(cmbCodTipoCont.Text, 1, 1) Then
                CamposAlterados = CamposAlterados & "CodTipoCont=" & ds.Tables("CaixaEntrada").Rows(X)("CodTipoCont").ToString.Trim & "|"
            End If
            Campos = Campos & "CodContribuicao=" & ds.Tables("CaixaEntrada").Rows(X)("CodContribuicao").ToString.Trim & "|"
            ' This code takes the first two characters of the combo text, so a stored
            ' two-character value such as "01" is matched against them.
            If ds.Tables("CaixaEntrada").Rows(X)("CodContribuicao").ToString.Trim <> Mid$(cmbCodContribuicao.Text, 1, 2) Then
                CamposAlterados = CamposAlterados & "CodContribuicao=" & ds.Tables("CaixaEntrada").Rows(X)("CodContribuicao").ToString.Trim & "|"
            End If
            Campos = Campos & "IndAtivAnexo=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim & "|"
            ' The stored code is mapped to a roman-numeral combo text: 3→III, 4→IV, 5→V, 6→VI.
            ' Stored "0" with an empty combo falls into the empty branch and counts as unchanged.
            ' Any other stored value, or "0" with a filled combo, matches no branch and is never
            ' reported.
            If ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim = "0" And cmbAnexo.Text = "" Then
            ElseIf ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim = "3" And cmbAnexo.Text <> "III" Then
                CamposAlterados = CamposAlterados & "IndAtivAnexo=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim & "|"
            ElseIf ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim = "4" And cmbAnexo.Text <> "IV" Then
                CamposAlterados = CamposAlterados & "IndAtivAnexo=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim & "|"
            ElseIf ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim = "5" And cmbAnexo.Text <> "V" Then
                CamposAlterados = CamposAlterados & "IndAtivAnexo=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim & "|"
            ElseIf ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim = "6" And cmbAnexo.Text <> "VI" Then
                CamposAlterados = CamposAlterados & "IndAtivAnexo=" & ds.Tables("CaixaEntrada").Rows(X)("IndAtivAnexo").ToString.Trim & "|"
            End If
            Campos = Campos & "SeparaDAS=" & ds.Tables("CaixaEntrada").Rows(X)("SeparaDAS").ToString.Trim & "|"
            ' A checkbox is turned into "S" when checked and "N" otherwise. A stored empty or NULL
            ' value never equals either letter, so it is always reported as changed.
            If ds.Tables("CaixaEntrada").Rows(X)("SeparaDAS").ToString.Trim <> IIf(ckbSeparaDAS.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "SeparaDAS=" & ds.Tables("CaixaEntrada").Rows(X)("SeparaDAS").ToString.Trim & "|"
            End If
            Campos = Campos & "FatorR=" & ds.Tables("CaixaEntrada").Rows(X)("FatorR").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("FatorR").ToString.Trim <> IIf(ckbFatorR.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "FatorR=" & ds.Tables("CaixaEntrada").Rows(X)("FatorR").ToString.Trim & "|"
            End If
            Campos = Campos & "CNPJSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CNPJSimplesNacional").ToString.Trim & "|"
            ' Both sides are trimmed, so leading or trailing spaces alone never count as a change
            ' in the text-box comparisons that follow.
            If ds.Tables("CaixaEntrada").Rows(X)("CNPJSimplesNacional").ToString.Trim <> txtCNPJSimplesNacional.Text.Trim Then
                CamposAlterados = CamposAlterados & "CNPJSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CNPJSimplesNacional").ToString.Trim & "|"
            End If
            Campos = Campos & "CPFResponsavelSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CPFResponsavelSimplesNacional").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CPFResponsavelSimplesNacional").ToString.Trim <> txtCPFResponsavelSimplesNacional.Text.Trim Then
                CamposAlterados = CamposAlterados & "CPFResponsavelSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CPFResponsavelSimplesNacional").ToString.Trim & "|"
            End If
            Campos = Campos & "CodigoAcessoSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CodigoAcessoSimplesNacional").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodigoAcessoSimplesNacional").ToString.Trim <> txtCodigoAcessoSimplesNacional.Text.Trim Then
                CamposAlterados = CamposAlterados & "CodigoAcessoSimplesNacional=" & ds.Tables("CaixaEntrada").Rows(X)("CodigoAcessoSimplesNacional").ToString.Trim & "|"
            End If
            ' The four CodRec fields are plain text comparisons against their text boxes, each
            ' trimmed on both sides.
            Campos = Campos & "CodRecM205_12=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_12").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_12").ToString.Trim <> txtCodRecM205_12.Text.Trim Then
                CamposAlterados = CamposAlterados & "CodRecM205_12=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_12").ToString.Trim & "|"
            End If
            Campos = Campos & "CodRecM605_12=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_12").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_12").ToString.Trim <> txtCodRecM605_12.Text.Trim Then
                CamposAlterados = CamposAlterados & "CodRecM605_12=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_12").ToString.Trim & "|"
            End If
            Campos = Campos & "CodRecM205_08=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_08").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_08").ToString.Trim <> txtCodRecM205_08.Text.Trim Then
                CamposAlterados = CamposAlterados & "CodRecM205_08=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM205_08").ToString.Trim & "|"
            End If
            Campos = Campos & "CodRecM605_08=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_08").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_08").ToString.Trim <> txtCodRecM605_08.Text.Trim Then
                CamposAlterados = CamposAlterados & "CodRecM605_08=" & ds.Tables("CaixaEntrada").Rows(X)("CodRecM605_08").ToString.Trim & "|"
            End If
            Campos = Campos & "COD_CTA=" & ds.Tables("CaixaEntrada").Rows(X)("COD_CTA").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("COD_CTA").ToString.Trim <> txtCOD_CTA.Text.Trim Then
                CamposAlterados = CamposAlterados & "COD_CTA=" & ds.Tables("CaixaEntrada").Rows(X)("COD_CTA").ToString.Trim & "|"
            End If
            Campos = Campos & "PresuncaoIRPJComercio=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJComercio").ToString.Trim & "|"
            ' Compared as whole numbers, so "8" and "08" are equal. Skipped when the combo is
            ' empty. An empty stored value counts as changed; a non-numeric one makes CInt throw.
            If cmbPresuncaoIRPJComercio.Text <> "" Then
                If ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJComercio").ToString.Trim = "" OrElse CInt(ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJComercio").ToString.Trim) <> CInt(cmbPresuncaoIRPJComercio.Text) Then
                    CamposAlterados = CamposAlterados & "PresuncaoIRPJComercio=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJComercio").ToString.Trim & "|"
                End If
            End If
            Campos = Campos & "PresuncaoIRPJServico=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJServico").ToString.Trim & "|"
            If cmbPresuncaoIRPJServico.Text <> "" Then
                If ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJServico").ToString.Trim = "" OrElse CInt(ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJServico").ToString.Trim) <> CInt(cmbPresuncaoIRPJServico.Text) Then
                    CamposAlterados = CamposAlterados & "PresuncaoIRPJServico=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoIRPJServico").ToString.Trim & "|"
                End If
            End If
            Campos = Campos & "PresuncaoCSLL=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoCSLL").ToString.Trim & "|"
            If cmbPresuncaoCSLL.Text <> "" Then
                If ds.Tables("CaixaEntrada").Rows(X)("PresuncaoCSLL").ToString.Trim = "" OrElse CInt(ds.Tables("CaixaEntrada").Rows(X)("PresuncaoCSLL").ToString.Trim) <> CInt(cmbPresuncaoCSLL.Text) Then
                    CamposAlterados = CamposAlterados & "PresuncaoCSLL=" & ds.Tables("CaixaEntrada").Rows(X)("PresuncaoCSLL").ToString.Trim & "|"
                End If
            End If
            ' If(...) gives the same "S"/"N" result as the IIf calls used for the other
            ' checkboxes, so the comparison works the same way.
            Campos = Campos & "Assumir70_PisCofins_ProdutorRural=" & ds.Tables("CaixaEntrada").Rows(X)("Assumir70_PisCofins_ProdutorRural").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("Assumir70_PisCofins_ProdutorRural").ToString.Trim <> If(chkAssumir70_PisCofins_ProdutorRural.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "Assumir70_PisCofins_ProdutorRural=" & ds.Tables("CaixaEntrada").Rows(X)("Assumir70_PisCofins_ProdutorRural").ToString.Trim & "|"
            End If
            ' The label written to the log is not the column name. Anyone reading logged strings
            ' must map "ConsistirEmissãoPrópriaICMS" back to the IntervensaoEmissaoPropriaICMS
            ' column, and likewise the PIS/COFINS label on the next field.
            Campos = Campos & "ConsistirEmissãoPrópriaICMS=" & ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaICMS").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaICMS").ToString.Trim <> If(chkIntervensaoEmissaoPropriaICMS.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "ConsistirEmissãoPrópriaICMS=" & ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaICMS").ToString.Trim & "|"
            End If
            Campos = Campos & "ConsistirEmissãoPrópriaPisCofins=" & ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaPISCOFINS").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaPISCOFINS").ToString.Trim <> If(chkIntervensaoEmissaoPropriaPISCOFINS.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "ConsistirEmissãoPrópriaPisCofins=" & ds.Tables("CaixaEntrada").Rows(X)("IntervensaoEmissaoPropriaPISCOFINS").ToString.Trim & "|"
            End If
            Campos = Campos & "ConsiderarIPInoPISCOFINS=" & ds.Tables("CaixaEntrada").Rows(X)("ConsiderarIPInoPISCOFINS").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("ConsiderarIPInoPISCOFINS").ToString.Trim <> If(chkConsiderarIPInoPISCOFINS.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "ConsiderarIPInoPISCOFINS=" & ds.Tables("CaixaEntrada").Rows(X)("ConsiderarIPInoPISCOFINS").ToString.Trim & "|"
            End If
            Campos = Campos & "BlocoP=" & ds.Tables("CaixaEntrada").Rows(X)("BlocoP").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("BlocoP").ToString.Trim <> If(chkBlocoP.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "BlocoP=" & ds.Tables("CaixaEntrada").Rows(X)("BlocoP").ToString.Trim & "|"
            End If
            Campos = Campos & "COD_ATIV_ECON=" & ds.Tables("CaixaEntrada").Rows(X)("COD_ATIV_ECON").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("COD_ATIV_ECON").ToString.Trim <> txtCOD_ATIV_ECON.Text.Trim Then
                CamposAlterados = CamposAlterados & "COD_ATIV_ECON=" & ds.Tables("CaixaEntrada").Rows(X)("COD_ATIV_ECON").ToString.Trim & "|"
            End If
            Campos = Campos & "LimparCOD_CTA=" & ds.Tables("CaixaEntrada").Rows(X)("LimparCOD_CTA").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("LimparCOD_CTA").ToString.Trim <> If(chkLimparCOD_CTA.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "LimparCOD_CTA=" & ds.Tables("CaixaEntrada").Rows(X)("LimparCOD_CTA").ToString.Trim & "|"
            End If
            Campos = Campos & "ConsiderarComoMatrizFederal=" & ds.Tables("CaixaEntrada").Rows(X)("ConsiderarComoMatrizFederal").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("ConsiderarComoMatrizFederal").ToString.Trim <> IIf(chkConsiderarComoMatrizFederal.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "ConsiderarComoMatrizFederal=" & ds.Tables("CaixaEntrada").Rows(X)("ConsiderarComoMatrizFederal").ToString.Trim & "|"
            End If
            Campos = Campos & "GerarCadastroTipoItemDefault=" & ds.Tables("CaixaEntrada").Rows(X)("GerarCadastroTipoItemDefault").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("GerarCadastroTipoItemDefault").ToString.Trim <> IIf(chkGerarCadastroTipoItemDefault.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "GerarCadastroTipoItemDefault=" & ds.Tables("CaixaEntrada").Rows(X)("GerarCadastroTipoItemDefault").ToString.Trim & "|"
            End If
            Campos = Campos & "SATComVisaoXML=" & ds.Tables("CaixaEntrada").Rows(X)("SATComVisaoXML").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("SATComVisaoXML").ToString.Trim <> IIf(chkSATComVisaoXML.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "SATComVisaoXML=" & ds.Tables("CaixaEntrada").Rows(X)("SATComVisaoXML").ToString.Trim & "|"
            End If
            Campos = Campos & "DesconsideraRateio=" & ds.Tables("CaixaEntrada").Rows(X)("DesconsideraRateio").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DesconsideraRateio").ToString.Trim <> IIf(chkDesconsideraRateio.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "DesconsideraRateio=" & ds.Tables("CaixaEntrada").Rows(X)("DesconsideraRateio").ToString.Trim & "|"
            End If
            Campos = Campos & "ConsideraBaseComoReceita=" & ds.Tables("CaixaEntrada").Rows(X)("ConsideraBaseComoReceita").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("ConsideraBaseComoReceita").ToString.Trim <> IIf(chkConsideraBaseComoReceita.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "ConsideraBaseComoReceita=" & ds.Tables("CaixaEntrada").Rows(X)("ConsideraBaseComoReceita").ToString.Trim & "|"
            End If
            ' The logged label fixes the spelling ("Devolucao") while the column keeps
            ' "Devulucao". Searches of the log must use the label, not the column name.
            Campos = Campos & "GerarEstornoDevolucaoVendas=" & ds.Tables("CaixaEntrada").Rows(X)("GerarEstornoDevulucaoVendas").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("GerarEstornoDevulucaoVendas").ToString.Trim <> IIf(chkGerarEstornoDevulucaoVendas.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "GerarEstornoDevolucaoVendas=" & ds.Tables("CaixaEntrada").Rows(X)("GerarEstornoDevulucaoVendas").ToString.Trim & "|"
            End If
            Campos = Campos & "BasePisCofinsXML=" & ds.Tables("CaixaEntrada").Rows(X)("BasePisCofinsXML").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("BasePisCofinsXML").ToString.Trim <> IIf(chkBasePisCofinsXML.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "BasePisCofinsXML=" & ds.Tables("CaixaEntrada").Rows(X)("BasePisCofinsXML").ToString.Trim & "|"
            End If
            Campos = Campos & "DeduzirICMSdePisConfinsNFEEntradas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFEEntradas").ToString.Trim & "|"
            ' These deduction fields are compared with the combo's bound SelectedValue rather than
            ' its display text, so the stored code must equal the value member of the selected
            ' item.
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFEEntradas").ToString.Trim <> cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsNFEEntradas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFEEntradas").ToString.Trim & "|"
            End If
            ' The label "DevolucoesVendas_Entradas" is logged for the column
            ' DeduzirICMSdePisConfinsDevolucoesSaidas. The pairing is kept exactly as written
            ' here.
            Campos = Campos & "DeduzirICMSdePisConfinsDevolucoesVendas_Entradas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesSaidas").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesSaidas").ToString.Trim <> cmbDeduzirICMSdePisConfinsDevolucoesSaidas.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsDevolucoesVendas_Entradas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesSaidas").ToString.Trim & "|"
            End If
            Campos = Campos & "DeduzirICMSdePisConfinsNFESaidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFESaidas").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFESaidas").ToString.Trim <> cmbDeduzirICMSdePisConfinsNFESaidas.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsNFESaidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsNFESaidas").ToString.Trim & "|"
            End If
            Campos = Campos & "DeduzirICMSdePisConfinsSATNFC=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsSATNFC").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsSATNFC").ToString.Trim <> cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsSATNFC=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsSATNFC").ToString.Trim & "|"
            End If
            Campos = Campos & "DeduzirICMSdePisConfinsECF=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsECF").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsECF").ToString.Trim <> cmbDeduzirICMSdePisConfinsECF.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsECF=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsECF").ToString.Trim & "|"
            End If
            Campos = Campos & "DeduzirICMSdePisConfinsCTESaidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsCTESaidas").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsCTESaidas").ToString.Trim <> cmbDeduzirICMSdePisConfinsCTESaidas.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsCTESaidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsCTESaidas").ToString.Trim & "|"
            End If
            ' The label "DevolucoesCompras_Saidas" is logged for the column
            ' DeduzirICMSdePisConfinsDevolucoesEntradas, the reverse naming of the field above.
            Campos = Campos & "DeduzirICMSdePisConfinsDevolucoesCompras_Saidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesEntradas").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesEntradas").ToString.Trim <> cmbDeduzirICMSdePisConfinsDevolucoesEntradas.SelectedValue Then
                CamposAlterados = CamposAlterados & "DeduzirICMSdePisConfinsDevolucoesCompras_Saidas=" & ds.Tables("CaixaEntrada").Rows(X)("DeduzirICMSdePisConfinsDevolucoesEntradas").ToString.Trim & "|"
            End If
            Campos = Campos & "DetalharR1011=" & ds.Tables("CaixaEntrada").Rows(X)("DetalharR1011").ToString.Trim & "|"
            ' Uses the same "S"/"N" mapping as the other checkboxes. An unchecked box against a
            ' stored "N" is unchanged.
            If ds.Tables("CaixaEntrada").Rows(X)("DetalharR1011").ToString.Trim <> IIf(ChkDetalharR1011.Checked = True, "S", "N") Then
                CamposAlterados = CamposAlterados & "DetalharR1011=" & ds.Tables("CaixaEntrada").Rows(X)("DetalharR1011").ToString.Trim & "|"
            End If


            Campos = Campos & "R1050_IND_AJ_BC=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_AJ_BC").ToString.Trim & "|"
            ' Unlike the earlier combos, the whole trimmed display text is compared, so the stored
            ' value must match the full text shown and not just a leading code.
            If ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_AJ_BC").ToString.Trim <> cmbR1050_Ind_Nat_Ajuste_BC.Text.ToString.Trim Then
                CamposAlterados = CamposAlterados & "R1050_IND_AJ_BC=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_AJ_BC").ToString.Trim & "|"
            End If
            Campos = Campos & "R1050_IND_APROP=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_APROP").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_APROP").ToString.Trim <> cmbR1050_Ind_Aprop_Ajuste.Text.ToString.Trim Then
                CamposAlterados = CamposAlterados & "R1050_IND_APROP=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_IND_APROP").ToString.Trim & "|"
            End If
            Campos = Campos & "R1050_NUM_REC=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_NUM_REC").ToString.Trim & "|"
            ' The receipt number and the complementary information are compared as trimmed text,
            ' so an empty box against a non-empty stored value is reported.
            If ds.Tables("CaixaEntrada").Rows(X)("R1050_NUM_REC").ToString.Trim <> txtR1050_Num_Recibo.Text.Trim Then
                CamposAlterados = CamposAlterados & "R1050_NUM_REC=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_NUM_REC").ToString.Trim & "|"
            End If
            Campos = Campos & "R1050_INFO_COMPL=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_INFO_COMPL").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(X)("R1050_INFO_COMPL").ToString.Trim <> txtR1050_Info_Complementar.Text.Trim Then
                CamposAlterados = CamposAlterados & "R1050_INFO_COMPL=" & ds.Tables("CaixaEntrada").Rows(X)("R1050_INFO_COMPL").ToString.Trim & "|"
            End If

            Campos = Campos & "NatRendPadraoR4080=" & ds.Tables("CaixaEntrada").Rows(X)("NatRendPadraoR4080").ToString.Trim & "|"
            ' With no item selected, SelectedValue compares as an empty value.
            If ds.Tables("CaixaEntrada").Rows(X)("NatRendPadraoR4080").ToString.Trim <> Convert.ToString(cmbNatRendPadraoR4080.SelectedValue) Then
                CamposAlterados = CamposAlterados & "NatRendPadraoR4080=" & ds.Tables("CaixaEntrada").Rows(X)("NatRendPadraoR4080").ToString.Trim & "|"
            End If

        Next

        ' Every fetched process row is compared against the same single set of process controls.
        ' With several stored rows, each row whose values differ from those controls adds its own
        ' pairs, and Campos holds all of them.
        For Y = 0 To ds.Tables("ProcessosJudicias").Rows.Count - 1
            Campos = Campos & "NUM_PROC=" & ds.Tables("ProcessosJudicias").Rows(Y)("NUM_PROC").ToString.Trim & "|"
            ' The process number is compared as trimmed text with the text box.
            If ds.Tables("ProcessosJudicias").Rows(Y)("NUM_PROC").ToString.Trim <> txtNUM_PROC.Text.Trim Then
                CamposAlterados = CamposAlterados & "NUM_PROC=" & ds.Tables("ProcessosJudicias").Rows(Y)("NUM_PROC").ToString.Trim & "|"
            End If

            Campos = Campos & "ID_SEC_JUD=" & ds.Tables("ProcessosJudicias").Rows(Y)("ID_SEC_JUD").ToString.Trim & "|"
            If ds.Tables("ProcessosJudicias").Rows(Y)("ID_SEC_JUD").ToString.Trim <> txtID_SEC_JUD.Text.Trim Then
                CamposAlterados = CamposAlterados & "ID_SEC_JUD=" & ds.Tables("ProcessosJudicias").Rows(Y)("ID_SEC_JUD").ToString.Trim & "|"
            End If

            Campos = Campos & "ID_VARA=" & ds.Tables("ProcessosJudicias").Rows(Y)("ID_VARA").ToString.Trim & "|"
            If ds.Tables("ProcessosJudicias").Rows(Y)("ID_VARA").ToString.Trim <> txtID_VARA.Text.Trim Then
                CamposAlterados = CamposAlterados & "ID_VARA=" & ds.Tables("ProcessosJudicias").Rows(Y)("ID_VARA").ToString.Trim & "|"
            End If

            Campos = Campos & "IND_NAT_ACAO=" & ds.Tables("ProcessosJudicias").Rows(Y)("IND_NAT_ACAO").ToString.Trim & "|"
            ' The nature-of-action combo is compared by its full trimmed text, the same way as the
            ' R1050 combos.
            If ds.Tables("ProcessosJudicias").Rows(Y)("IND_NAT_ACAO").ToString.Trim <> cmbR1010NatAcaoJudicial.Text.ToString.Trim Then
                CamposAlterados = CamposAlterados & "IND_NAT_ACAO=" & ds.Tables("ProcessosJudicias").Rows(Y)("IND_NAT_ACAO").ToString.Trim & "|"
            End If

            Campos = Campos & "DESC_DEC_JUD=" & ds.Tables("ProcessosJudicias").Rows(Y)("DESC_DEC_JUD").ToString.Trim & "|"
            If ds.Tables("ProcessosJudicias").Rows(Y)("DESC_DEC_JUD").ToString.Trim <> txtDESC_DEC_JUD.Text.Trim Then
                CamposAlterados = CamposAlterados & "DESC_DEC_JUD=" & ds.Tables("ProcessosJudicias").Rows(Y)("DESC_DEC_JUD").ToString.Trim & "|"
            End If

            Campos = Campos & "VigenciaInicio=" & ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaInicio").ToString.Trim & "|"
            ' The validity dates are compared as the text form of the stored column against the
            ' text box. A matching date shown in a different format still counts as changed.
            If ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaInicio").ToString.Trim <> txtR1010VigenciaInicial.Text.Trim Then
                CamposAlterados = CamposAlterados & "VigenciaInicio=" & ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaInicio").ToString.Trim & "|"
            End If

            Campos = Campos & "VigenciaFinal=" & ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaFinal").ToString.Trim & "|"
            If ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaFinal").ToString.Trim <> txtR1010VigenciaFinal.Text.Trim Then
                CamposAlterados = CamposAlterados & "VigenciaFinal=" & ds.Tables("ProcessosJudicias").Rows(Y)("VigenciaFinal").ToString.Trim & "|"
            End If

        Next

        ' With no stored process but any of the five process fields filled in the form, an empty
        ' pair for each of the seven process fields is added to both strings, so that newly
        ' entered data still produces a log row. The two date boxes alone do not trigger this.
        If ds.Tables("ProcessosJudicias").Rows.Count = 0 And (txtNUM_PROC.Text.Trim <> "" Or txtID_SEC_JUD.Text.Trim <> "" Or txtID_VARA.Text.Trim <> "" Or cmbR1010NatAcaoJudicial.Text.ToString.Trim <> "" Or txtDESC_DEC_JUD.Text.Trim <> "") Then

            ' The names and their order match the second loop, so readers of the log see the same
            ' layout whether the process existed before or not.
            Campos = Campos & "NUM_PROC=|"
            CamposAlterados = CamposAlterados & "NUM_PROC=|"
            Campos = Campos & "ID_SEC_JUD=|"
            CamposAlterados = CamposAlterados & "ID_SEC_JUD=|"
            Campos = Campos & "ID_VARA=|"
            CamposAlterados = CamposAlterados & "ID_VARA=|"
            Campos = Campos & "IND_NAT_ACAO=|"
            CamposAlterados = CamposAlterados & "IND_NAT_ACAO=|"

            Campos = Campos & "DESC_DEC_JUD=|"
            CamposAlterados = CamposAlterados & "DESC_DEC_JUD=|"

            Campos = Campos & "VigenciaInicio=|"
            CamposAlterados = CamposAlterados & "VigenciaInicio=|"

            Campos = Campos & "VigenciaFinal=|"
            CamposAlterados = CamposAlterados & "VigenciaFinal=|"

        End If

        ' A log row is written only when at least one difference was found. Campos on its own
        ' never causes an insert.
        If CamposAlterados.Trim.Length > 0 Then
            ' The SELECTs left the connection closed, so it is opened here for ExecuteNonQuery,
            ' which needs an open connection.
            If cn.State = ConnectionState.Closed Then cn.Open()
            sql = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            sql = sql & "Usuario,"
            sql = sql & "DataHora,"
            sql = sql & "CaixaEntrada,"
            sql = sql & "Aba,"
            sql = sql & "TodosCamposSalvos,"
            sql = sql & "CamposAlterados"
            sql = sql & ") values ("
            sql = sql & "?,"
            ' The timestamp comes from the database server's clock, not the client machine's.
            sql = sql & "GETDATE(),"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?"
            sql = sql & ")"
            cm.CommandText = sql
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            cm.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            ' A fixed tab name marks these log rows as coming from the SPED Federal tab.
            cm.Parameters.AddWithValue("@Aba", "tabDadosSPEDFederal")
            cm.Parameters.AddWithValue("@TodosCamposSalvos", Campos)
            cm.Parameters.AddWithValue("@CamposAlterados", CamposAlterados)
            ' Finally closes the connection whether or not the insert throws. A failed insert
            ' still propagates to the caller, so the return below is not reached in that case.
            Try
                cm.ExecuteNonQuery()
            Finally
                If cn.State = ConnectionState.Open Then cn.Close()
            End Try

        End If

        ' Returns the old values that differ, or an empty string when no field differs and nothing
        ' was logged.
        Return CamposAlterados

    End Function

End Class
