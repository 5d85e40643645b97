' Handles the adjustment-code field of an E111/E113 screen for ICMS adjustments. Picking a code
' sets which text boxes are editable and tells the user which assessment field the value feeds.
' Changing the competence month checks the period status and sets the shared OperacaoProibida
' flag, which the three ReconstituiRegistroE116 methods check before they rebuild records through
' an E111 instance. Leaving the invoice key and item fields looks them up through E111 and fills
' the E113 fields. The report button builds a report from the rows returned by Busca_CFOP.
#Region "Imports"
Imports TORROREXFuncoes.TORROREXFuncoes
#End Region

Partial Public Class frmE111
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each selection first disables the legal-basis box and then enables it only when characters
    ''' 7–8 of the code are "99". Because the reset comes before the empty check, clearing the combo
    ''' also disables it.
    ''' </summary>
    Private Sub cmbE111CodigoAjuste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbE111CodigoAjuste.SelectedIndexChanged
        txtFundamentacaoLegalParaGIA.Enabled = False

        If Mid(cmbE111CodigoAjuste.Text, 7, 2) = "99" Then
            txtFundamentacaoLegalParaGIA.Enabled = True
        End If

        ' On empty text the method exits before any message, so txtVistoEletronico keeps whatever
        ' enabled state it had, since its reset comes later.
        If cmbE111CodigoAjuste.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim vMensagem As String = ""
        ' Mid is 1-based and returns an empty string when the text is too short, so a code shorter
        ' than 3 characters matches no case below and gets the informational warning.
        Dim vIndFld As String = Mid(cmbE111CodigoAjuste.Text, 3, 1)
        Dim vCodFld As String = Mid(cmbE111CodigoAjuste.Text, 4, 1)

        ' The six blocks are mutually exclusive because each needs vIndFld "0" and a different
        ' vCodFld. For example, a code whose 3rd character is "0" and 4th is "2" gets the field-08
        ' message.
        If vIndFld = "0" Then
            If vCodFld = "0" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '04-Ajustes dos débitos' (VL_TOT_AJ_DEBITOS)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        If vIndFld = "0" Then
            If vCodFld = "2" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '08-Ajustes dos créditos' (VL_TOT_AJ_CREDITOS)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        If vIndFld = "0" Then
            If vCodFld = "1" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '05-Estorno de créditos' (VL_ESTORNOS_CRED)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        If vIndFld = "0" Then
            If vCodFld = "3" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '09-Estorno de déditos' (VL_ESTORNOS_DEB)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        If vIndFld = "0" Then
            If vCodFld = "4" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '12-Deduções' (VL_TOT_DED)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        If vIndFld = "0" Then
            If vCodFld = "5" Then
                vMensagem = "O valor do Ajuste será somado:" + vbCrLf + " -> ao campo '15-Valores a Recolher extra-apuração' (DEB_ESP)" + vbCrLf + " -> na Apuração 'ICMS - Operações Própria'"
            End If
        End If

        ' An empty message means the pair matched none of the six cases, including any vIndFld
        ' other than "0". Every non-empty selection therefore shows one of the two warnings.
        If vMensagem.Trim.Length = 0 Then
            MsgBox("ATENÇÃO: O Lançamento com esse Código de Ajuste Selecionado não tem efeito direto na Apuração do ICMS - Operações Próprias, Sendo Meramente de caráter Informativo no Arquivo SPED.", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("ATENÇÃO: " + vMensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ' Reset first, then enabled only when the first eight characters exactly equal one of the
        ' eight listed codes. The comparison is case-sensitive.
        txtVistoEletronico.Enabled = False
        If Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000220" Or Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000221" Or Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000223" Or
            Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020740" Or Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020741" Or Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020744" Or
            Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020745" Or Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020749" Then
            txtVistoEletronico.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' With no SPED connection string the method returns at once, and OperacaoProibida keeps its
    ''' previous value.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim vAno As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim vMes As String = Format(dtpCompetencia.Value.Month, "00")
        ' The flag is cleared on every month change and set again only by the status check. When
        ' TSPED is not "S", the period is treated as open.
        OperacaoProibida = False

        If TSPED = "S" Then
            Dim clsTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Dim vPermitir As String = ""
            Dim vStatusCompetencia As String = ""

            Dim vMensagemRet As String = ""
            Dim vCmpDtIni As String = ""

            ' Only vStatusCompetencia is read after this call. Any value other than "A", including
            ' an unchanged empty string, blocks calculation.
            Call clsTSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, vAno, vMes, vPermitir, vStatusCompetencia, vMensagemRet, vCmpDtIni)
            If vStatusCompetencia <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " + dtpCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

        End If

    End Sub

    ''' <summary>
    ''' The grid only gates the report. Its rows come from Busca_CFOP, not from the grid's contents.
    ''' </summary>
    Private Sub btnRelE113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelE113.Click
        If dtgE113.Rows.Count <= 0 Then Exit Sub

        Dim DtsRelatorio As New Relatorio.DTE113DataTable
        DtsRelatorio.Namespace = "DTE113"
        Dim Row As Relatorio.DTE113Row

        Dim X111 As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim DsRel As New DataSet

        ' The query uses the first eight characters of the combo text as the adjustment code, plus
        ' the origin code in txtOrigemTela.
        X111.COD_AJ_APUR = Mid(cmbE111CodigoAjuste.Text, 1, 8)
        X111.OrigemTela = txtOrigemTela.Text

        X111.Busca_CFOP(DsRel, Format(dtpCompetencia.Value.Month, "00"), CStr(dtpCompetencia.Value.Year))

        ' Each result row is copied field by field. The SUB column goes to SUBE113 and CFOP goes
        ' to CFOP_ITEM.
        For I As Integer = 0 To DsRel.Tables(0).Rows.Count - 1
            Row = DtsRelatorio.NewRow
            Row.COD_PART = DsRel.Tables(0).Rows(I).Item("COD_PART").ToString
            Row.COD_MOD = DsRel.Tables(0).Rows(I).Item("COD_MOD").ToString
            Row.SER = DsRel.Tables(0).Rows(I).Item("SER").ToString
            Row.SUBE113 = DsRel.Tables(0).Rows(I).Item("SUB").ToString
            Row.NUM_DOC = DsRel.Tables(0).Rows(I).Item("NUM_DOC").ToString
            ' CDate parses with the current culture before reformatting to dd/MM/yyyy. This
            ' conversion and CDec run before the Try block below, so only errors from building the
            ' report reach its message box.
            Row.DT_DOC = Format(CDate(DsRel.Tables(0).Rows(I).Item("DT_DOC").ToString), "dd/MM/yyyy")
            Row.COD_ITEM = DsRel.Tables(0).Rows(I).Item("COD_ITEM").ToString
            Row.NUM_ITEM = DsRel.Tables(0).Rows(I).Item("NUM_ITEM").ToString
            Row.CFOP_ITEM = DsRel.Tables(0).Rows(I).Item("CFOP").ToString
            Row.VL_AJ_ITEM = CDec(DsRel.Tables(0).Rows(I).Item("VL_AJ_ITEM").ToString)
            DtsRelatorio.Rows.Add(Row)
        Next

        Try
            Dim Dts As New DataSet
            Dts.Tables.Add(DtsRelatorio)

            Dim Rpt As New rpt_E113()
            Rpt.SetDataSource(Dts)
            ' Formula text takes string literals in single quotes, so quotes are stripped from the
            ' inserted values to keep each literal intact.
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "").Trim & " (" & CaixaEntrada.Trim & ")'"
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Rpt.DataDefinition.FormulaFields("COD_AJ_APUR").Text = "'" & cmbE111CodigoAjuste.Text.Replace("'", "") & "'"

            Dim Fr As New rptViewer
            Fr.rptDocument = Rpt
            Fr.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERRO")
        End Try

    End Sub

    Private Sub txtOrigemTela_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrigemTela.LostFocus
        ' The save button is re-enabled on every exit, so it stays disabled only when the
        ' validation below fails. A disabled box skips validation entirely.
        btnE111Salvar.Enabled = True

        If txtOrigemTela.Enabled = False Then Exit Sub

        ' The range test compares the numeric value of the trimmed text; "14" and "014" are
        ' accepted outside the range.
        If (txtOrigemTela.Text.Trim.Length = 0 Or (Val(txtOrigemTela.Text.Trim) < 200 Or Val(txtOrigemTela.Text.Trim) > 250)) And (txtOrigemTela.Text <> "14") And (txtOrigemTela.Text <> "014") Then
            MsgBox("(111) Código para a Descrição deve estar entre 200 e 250, ou 14", MsgBoxStyle.Information, "MENSAGEM")
            btnE111Salvar.Enabled = False
            Exit Sub
        End If

        ' Val reads the leading number, so "14" becomes "014" and "210abc" passes the range test
        ' and becomes "210".
        txtOrigemTela.Text = Format(Val(txtOrigemTela.Text), "000")
    End Sub

    ''' <summary>
    ''' Returns True only when the argument exactly equals one of the listed codes. "011", " 11" and
    ''' an empty string all return False. The list is split again on each pass.
    ''' </summary>
    Private Function fOrigemTela(ByVal iOrigemTela As String) As Boolean
        fOrigemTela = False
        Dim vMensagem As String = "11,12,13,15,16,17,18,19,21,22,23,24,25,26"

        For I As Integer = 0 To vMensagem.Split(","c).Count - 1
            If vMensagem.Split(","c)(I) = iOrigemTela Then
                fOrigemTela = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds the legend of origin codes in four groups and shows it in one information box. No
    ''' form state changes.
    ''' </summary>
    Private Sub btnHelpLegenda_Click(sender As Object, e As EventArgs) Handles btnHelpLegenda.Click
        Dim Msg As String = ""

        Msg += vbCrLf & "I - AUTOMÁTICOS GERADOS NO MOMENTO DA IMPORTAÇÂO" & vbCrLf
        Msg += vbCrLf & "11 - DEVOLUCAO COM ST - DECISÃO NORMATIVA CAT 04/2010 (AUTOM.)"
        Msg += vbCrLf & "12 - NF DE DEVOLUÇÃO REF SIMPLES NACIONAL (AUTOM.)"
        Msg += vbCrLf & "13 - CREDITO DE SIMPLES NACIONAL (AUTOM.)"

        Msg += vbCrLf
        Msg += vbCrLf

        Msg += vbCrLf & "II - AUTOMÁTICOS GERADOS NA TELA DE DIVERGENCIA DO ICMS" & vbCrLf
        Msg += vbCrLf & "21 - Ajuste Ref. Crédito Indevido"
        Msg += vbCrLf & "22 - Ajuste Ref. Débito Indevido"

        Msg += vbCrLf
        Msg += vbCrLf

        Msg += vbCrLf & "III - AUTOMÁTICOS GERADOS NA TELA 'Lançar Ajustes E113 para os Registros Selecionados' na Opção Atalho da Tela de Gestão de Documentos" & vbCrLf
        Msg += vbCrLf & "31 - PAGAMENTO POR SUBST TRIBUTARIA ART. 271 RICMS"
        Msg += vbCrLf & "32 - PAGAMENTO POR SUBST TRIBUTARIA ART. 269 RICMS"
        Msg += vbCrLf & "33 - PAGAMENTO POR SUBST TRIBUTARIA ART. 269/271 RICMS"

        Msg += vbCrLf
        Msg += vbCrLf

        Msg += vbCrLf & "IV - MANUAIS NESTA TELA"

        Msg += vbCrLf & "0 a 9 - Ajutes de Operações Não Simples Nacional"
        Msg += vbCrLf & "14 - EXCLUSIVO PARA CREDITO DE SIMPLES NACIONAL (MANUAL)"

        MsgBox(Msg, MsgBoxStyle.Information, "LEGENDA CÓDIGOS DESCRIÇÂO")
    End Sub

    Private Sub txtE113Item_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtE113Item.Leave
        Try
            Dim X111 As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Looks the invoice up by key through PesquisaNF. On failure only a message appears, and the
    ''' other E113 fields keep their earlier values.
    ''' </summary>
    Private Sub txtE113CHV_DOC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE113CHV_DOC.LostFocus
        If txtE113CHV_DOC.Text.Trim.Length = 0 Then Exit Sub

        Dim XNota As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        XNota.CHV_DOC = txtE113CHV_DOC.Text
        If XNota.PesquisaNF = False Then
            MsgBox("Nota não existente!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        txtE113Participante.Text = XNota.COD_PART
        ' Matches the first two characters of each model entry against COD_MOD. If none matches,
        ' the current selection is left unchanged.
        For I As Integer = 0 To cmbE113Modelo.Items.Count - 1
            If Mid(cmbE113Modelo.Items(I).ToString, 1, 2) = XNota.COD_MOD Then
                cmbE113Modelo.SelectedIndex = I
                Exit For
            End If
        Next

        ' IND_OPER "0" selects the first entry. Any other value, including empty, selects the
        ' second.
        cmbIND_OPER.SelectedIndex = CInt(IIf(XNota.IND_OPER = "0", 0, 1))
        txtE113Serie.Text = XNota.SER
        txtE113NroDoc.Text = XNota.NUM_DOC
        txtE113CHV_DOC.Text = XNota.CHV_DOC
        dtpE113DtDoc.Text = XNota.DT_DOC
        txtIND_EMIT.Text = XNota.IND_EMIT
        txtCOD_SIT.Text = XNota.COD_SIT

    End Sub

    ''' <summary>
    ''' The item lookup uses the key, series, number and date currently on the form, which the
    ''' invoice-key lookup above fills in.
    ''' </summary>
    Private Sub txtE113Item_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE113Item.LostFocus
        If txtE113Item.Text.Trim.Length = 0 Then Exit Sub

        Dim ItemNota As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ItemNota.CHV_DOC = txtE113CHV_DOC.Text
        ItemNota.COD_ITEM = txtE113Item.Text

        ItemNota.SER = txtE113Serie.Text
        ItemNota.NUM_DOC = txtE113NroDoc.Text
        ItemNota.DT_DOC = dtpE113DtDoc.Text

        If ItemNota.PesquisaItemNF = False Then
            MsgBox("Item não existente!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The code and item number are taken from the lookup result, replacing what the user
        ' typed.
        txtE113Item.Text = ItemNota.COD_ITEM
        txtE113NUM_ITEM.Text = ItemNota.NUM_ITEM
    End Sub

    Public Sub ReconstituiRegistroE116OrigemTela53e54()
        ' Runs only when the period is not blocked, a due day is configured and UF is "RJ". Two
        ' separate E111 instances get the same month, year and due date, and the 53/54 rebuild
        ' runs before the 52 rebuild.
        If OperacaoProibida = False And CX_Data_Vencimento.Trim.Length > 0 And UF = "RJ" Then
            Dim XClass As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            XClass.MES = Format(dtpCompetencia.Value.Month, "00")
            XClass.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' The due day is joined to the month and year of the following month, so competence
            ' month 12 of year Y gives day/01/Y+1. CDate reads it in the current culture, and
            ' RetornaVencimentoUtil adjusts the result.
            XClass.DT_VCTO = CStr(Feriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))))
            XClass.ReconstituiRegistroE116OrigemTela53e54()

            Dim XClass_53 As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            XClass_53.MES = Format(dtpCompetencia.Value.Month, "00")
            XClass_53.ANO = Format(dtpCompetencia.Value.Year, "0000")
            XClass_53.DT_VCTO = CStr(Feriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))))
            XClass_53.ReconstituiRegistroE116OrigemTela52()
        End If
    End Sub

    Public Sub ReconstituiRegistroE116OrigemTela57()
        If OperacaoProibida = False And UF = "RJ" Then
            Dim XClass As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            XClass.MES = Format(dtpCompetencia.Value.Month, "00")
            XClass.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' Uses the fixed day "20" instead of CX_Data_Vencimento, which is why the guard does
            ' not check the due day.
            XClass.DT_VCTO = CStr(Feriado.RetornaVencimentoUtil(CDate("20/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))))
            XClass.ReconstituiRegistroE116OrigemTela57()
        End If
    End Sub

    Public Sub ReconstituiRegistroE116OrigemTela55e56()
        ' Same guard and due-date rule as the 53/54 rebuild, but with a single E111 call.
        If OperacaoProibida = False And CX_Data_Vencimento.Trim.Length > 0 And UF = "RJ" Then
            Dim XClass As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            XClass.MES = Format(dtpCompetencia.Value.Month, "00")
            XClass.ANO = Format(dtpCompetencia.Value.Year, "0000")
            XClass.DT_VCTO = CStr(Feriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))))
            XClass.ReconstituiRegistroE116OrigemTela55e56()
        End If
    End Sub

End Class
