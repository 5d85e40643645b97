' Manages the E311 adjustment records of one competence month in a Windows form, with a grid of
' existing records and edit fields bound to an E311 data object. Load checks the inbox, sets the
' competence date and fills the combos. The grid, Refresh, New, Save and Delete then read and
' write records through E311 objects built from the same four connection settings. Shared form
' state links the handlers: Acao ("I" from New, "A" from a grid row) picks insert or update on
' Save, and OrigemTela keeps the origin of the last row entered.
Imports TORROREXFuncoes
Imports RaldaTor
Imports System.Data.OleDb
Imports System.Drawing.Color

Partial Public Class frmE311
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens and leaves every edit group disabled until New is pressed or a
    ''' grid row is entered.
    ''' </summary>
    Private Sub frmE311_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'PARA OPERAR A EFD ICMS/IPI TANTO NO BD ATUAL QUANTO NO HISTÓRICO TA NO MESMO SERVIDOR

        Dim DadosSPED As New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The form closes at once when the inbox has the ignore-Sefaz flag set, and Exit Sub skips
        ' the rest of the setup.
        If DadosSPED.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbNewLine &
            "Impossível Operar Esta Funcionalidade!", vbExclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        ' On the historic server with a chosen year, the picker starts on 01/01 of that year and
        ' is limited to 01/01 through 31/12 of that year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            ' The default competence is day 01 of the current month and year.
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))

            ' When TSPED is "S", the Mes and Ano strings filled by CompetenciaAtual replace the
            ' current-month default.
            If TSPED = "S" Then
                Dim Mes As String = ""
                Dim Ano As String = ""

                Dim TSPEDCompetencia As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
                TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Mes, Ano)
                CompetenciaInicial = CDate("01/" & Ano & "/" & Mes)
            End If

            dtpCompetencia.Value = CompetenciaInicial
        End If

        ' A competence passed in by the caller overrides both choices above.
        If CompetenciaHerdada <> "" Then
            dtpCompetencia.Value = CDate(CompetenciaHerdada)
        End If

        ' The E313 document date and the E316 due date both start on the competence date.
        dtpE313DtDoc.Value = dtpCompetencia.Value
        dtpE316DtVencimento.Value = dtpCompetencia.Value

        txtFundamentacaoLegalParaGIA.Enabled = False

        ' These locals only receive the tax flags from RecuperaFlagsTributarias, and none of them
        ' is read again in this method.
        Dim SN_UTILIZA_CALCULO_IPI As String = ""
        Dim Justificativa As String = ""
        Dim SN_INCIDE_IPI As String = ""
        Dim Origem_Empresa_Fora_de_PE As String = ""
        Dim COD_BARRAS As String = ""
        Dim SN_ISENTO_SAIDAS_CONSUMIDOR_OUTRA_UF As String = ""
        Dim SN_ISENTO_SAIDAS_DIRETO_PR_CONTRIBUINTE As String = ""
        Dim SN_DESTAQUE_ICMS_NO_DOCUMENTO As String = ""
        Dim Operacoes_Possiveis_Pela_SEFAZ As String = ""
        Dim CEST_Obrigatorio As String = ""

        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, SN_UTILIZA_CALCULO_IPI, Justificativa, UF, SN_INCIDE_IPI, Origem_Empresa_Fora_de_PE, COD_BARRAS, SN_ISENTO_SAIDAS_CONSUMIDOR_OUTRA_UF, SN_ISENTO_SAIDAS_DIRETO_PR_CONTRIBUINTE, SN_DESTAQUE_ICMS_NO_DOCUMENTO, Operacoes_Possiveis_Pela_SEFAZ, False, CEST_Obrigatorio)

        Dim Tabelas As New TORROREXFuncoes.Tabelas()
        Tabelas.CriaTabelaObrigacoes(cmbE316Obrigacao)
        Tabelas.CriaTabelaOrigemProcessos(cmbE316iOrigem)
        Tabelas.CriaTabelaModeloDocumentos(cmbE313Modelo)

        Funcoes.CriaComboUF(cmbE311UF, True)
        Funcoes.CriaComboUF(cmbE316UF, True)

        Dim DadosSPED17 As New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The adjustment-code combo gets the codes for UF and register E311, and then entries are
        ' removed using FiltroC3 and FiltroC4.
        DadosSPED17.CriaTabela8Digitos(cmbE311CodigoAjuste, UF, "E311")
        Funcoes.RemoveCodigosNaoAplicaveis(cmbE311CodigoAjuste, FiltroC3, FiltroC4)

        gpE311.Enabled = False
        gpE313.Enabled = False
        gpE316.Enabled = False

        tcE311_Papis.TabPages.Item(0).Enabled = True
        tcE311_Papis.TabPages.Item(1).Enabled = True

        ' The child tab stays locked until Refresh finds rows or a row is entered.
        tcE311_Filho.TabPages.Item(0).Enabled = False
        btnRelE313.Visible = False
    End Sub

    Private Sub btnE311Sair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE311Sair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnE311Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE311Novo.Click
        ' The historic database is read-only here, and the same guard appears in New, Save, Delete
        ' and E313 New.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' With "I", Save calls IncluirRegistroE311, and CellEnter later switches this to "A" for
        ' updates.
        Acao = "I"

        gpE311.Enabled = True
        LimpaTela("E311")
        LimpaTela("E313")
        LimpaTela("E316")
        If dtgE313.RowCount > 0 Then dtgE313.Columns.Clear()
        If dtgE316.RowCount > 0 Then dtgE316.Columns.Clear()

        ' While a new record is unsaved, the second parent tab and the child tab are locked.
        tcE311_Papis.TabPages.Item(1).Enabled = False
        tcE311_Filho.TabPages.Item(0).Enabled = False

        cmbE311CodigoAjuste.Focus()

        TrataCamposChave("E311", False)
        ' A record created by hand gets origin "000", and the user cannot edit that field.
        txtOrigemTela.Text = "000"
        txtOrigemTela.Enabled = False

    End Sub

    Private Sub btnE311Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE311Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        ' OperacaoProibida blocks any write when no competence is open.
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Consistencias must pass before the confirmation prompt appears.
        If Consistencias("E311") = False Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim E311 As New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        E311.REG = "E311"
        E311.UF = cmbE311UF.Text
        ' The month is padded to two digits, for example month 3 becomes "03".
        E311.MES = Format(dtpCompetencia.Value.Month, "00")
        E311.ANO = dtpCompetencia.Value.Year
        ' The first 8 characters of the combo text form the code, and the GIA legal basis is
        ' stored only when characters 7–8 are "99"; otherwise it is saved empty.
        E311.COD_AJ_APUR = Mid(cmbE311CodigoAjuste.Text, 1, 8)
        E311.DESCR_COMPL_AJ = txtE311DescricaoComplementar.Text
        E311.VL_AJ_APUR = txtE311VlrAjuste.Text
        E311.FundamentacaoLegalParaGIA = ""
        If Mid(cmbE311CodigoAjuste.Text, 7, 2) = "99" Then E311.FundamentacaoLegalParaGIA = txtFundamentacaoLegalParaGIA.Text.Trim

        E311.OrigemTela = txtOrigemTela.Text

        ' A failed insert or update only shows a message, and the grid is reloaded either way.
        If Acao = "I" Then
            If E311.IncluirRegistroE311(txtOrigemTela.Text, cmbE311UF.Text) = False Then
                MsgBox("Inclusão Não Efetuada!", vbInformation, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If E311.AlterarRegistroE311(txtOrigemTela.Text, cmbE311UF.Text) = False Then MsgBox("Alteração Não Efetuada!", vbInformation, "MENSAGEM")
        End If

        btnE311Refresh_Click(sender, e)

        gpE311.Enabled = False

        TrataCamposChave("E311", False)
    End Sub

    Private Sub btnE311Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE311Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The confirmation comes first, and after it the origins "17" and "20" are refused.
        If MsgBox("Deseja Excluir o Registro? Os registros relacionados serão excluídos...", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        If txtOrigemTela.Text.Trim = "17" Or txtOrigemTela.Text.Trim = "20" Then
            MsgBox("Não é possível excluir registros ")
            Exit Sub
        End If

        ' For origins that fOrigemTela flags, a second warning is shown before the delete goes
        ' ahead.
        If fOrigemTela(txtOrigemTela.Text) = True Then
            If MsgBox("Atenção!" & vbNewLine &
                           "Esse procedimento afetará a apuração, e poderá ser corrigido apenas mediante reimportação de documentos. Deseja prosseguir?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        End If

        Dim E311 As New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        E311.MES = Format(dtpCompetencia.Value.Month, "00")
        E311.ANO = dtpCompetencia.Value.Year
        ' The code and UF come from the selected grid row rather than the edit fields, so a row
        ' must be selected.
        E311.COD_AJ_APUR = dtgE311.SelectedRows.Item(0).Cells("COD_AJ_APUR").Value.ToString
        E311.OrigemTela = txtOrigemTela.Text.Trim
        E311.UF = dtgE311.SelectedRows.Item(0).Cells("UF").Value.ToString

        ' The OrigemTela field passed here is the value CellEnter stored from the last row
        ' entered.
        If E311.ExcluirRegistroE311(OrigemTela) = False Then MsgBox("Exclusão Não Efetuada!", vbInformation, "MENSAGEM")

        btnE311Refresh_Click(sender, e)

        ' The E313 list is reloaded because the delete also removes related records.
        btnE313Refresh_Click(sender, e)

    End Sub

    Private Sub btnE311Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE311Refresh.Click
        ' Each Refresh clears the E311 fields, including the calls made after Save and Delete.
        LimpaTela("E311")

        Dim E311 As New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        E311.MES = Format(dtpCompetencia.Value.Month, "00")
        E311.ANO = dtpCompetencia.Value.Year
        E311.COD_AJ_APUR = Mid(cmbE311CodigoAjuste.Text, 1, 8)
        E311.DESCR_COMPL_AJ = txtE311DescricaoComplementar.Text
        E311.VL_AJ_APUR = txtE311VlrAjuste.Text

        ' This builds a quoted, comma-separated list in parentheses from characters 3–8 of each
        ' combo item, for example two items give "('aaaaaa','bbbbbb')". An empty combo leaves just
        ' "(".
        Dim Codigos As String = "("
        For i = 0 To cmbE311CodigoAjuste.Items.Count - 1
            Codigos += "'" & Mid(cmbE311CodigoAjuste.Items.Item(i).ToString, 3, 6) & "'"
            If i = cmbE311CodigoAjuste.Items.Count - 1 Then
                Codigos += ")"
            Else
                Codigos += ","
            End If
        Next

        ' The grid is filled with rows for the picker's month and year, restricted to the codes in
        ' the list.
        E311.PopulaGridE311(dtgE311, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year, Codigos)

        ' The tabs are unlocked only when rows come back; otherwise they keep their previous
        ' state.
        If dtgE311.RowCount > 0 Then
            FormataDataGridView(dtgE311)
            tcE311_Papis.TabPages.Item(1).Enabled = True
            tcE311_Filho.TabPages.Item(0).Enabled = True
        End If
    End Sub

    Private Sub dtgE311_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE311.CellEnter
        ' RowIndex is -1 for the header row, so the handler ignores it.
        If e.RowIndex < 0 Then Exit Sub

        gpE311.Enabled = True

        ' Setting "A" makes the next Save update this record instead of inserting.
        Acao = "A"
        LimpaTela("E311")

        Dim E311 As New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        E311.MES = Format(dtpCompetencia.Value.Month, "00")
        E311.ANO = dtpCompetencia.Value.Year
        E311.COD_AJ_APUR = dtgE311.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim()
        E311.OrigemTela = dtgE311.Rows(e.RowIndex).Cells("OrigemTela").Value.ToString.Trim()
        E311.UF = cmbE311UF.Text
        ' The row's origin is kept in the form-level OrigemTela for the select below and for
        ' Delete.
        OrigemTela = dtgE311.Rows(e.RowIndex).Cells("OrigemTela").Value.ToString.Trim()

        ' If the select fails, the fields stay cleared and the group stays enabled.
        If E311.SelectRegistroE311(OrigemTela) = False Then Exit Sub

        txtFundamentacaoLegalParaGIA.Text = E311.FundamentacaoLegalParaGIA

        txtE311DescricaoComplementar.Text = E311.DESCR_COMPL_AJ
        txtE311VlrAjuste.Text = E311.VL_AJ_APUR
        txtOrigemTela.Text = E311.OrigemTela
        cmbE311UF.SelectedValue = E311.UF

        ' The combo item whose first 8 characters equal the stored code is selected, and with no
        ' match the selection is left as it is.
        For I = 0 To cmbE311CodigoAjuste.Items.Count - 1
            If Mid(cmbE311CodigoAjuste.Items(I).ToString, 1, 8) = E311.COD_AJ_APUR Then
                cmbE311CodigoAjuste.SelectedIndex = I
                Exit For
            End If
        Next

        btnE311Excluir.Enabled = True
        tcE311_Papis.TabPages.Item(1).Enabled = True
        tcE311_Filho.TabPages.Item(0).Enabled = True

        TrataCamposChave("E311", True)

        txtE311VlrAjuste.Enabled = True

        ' For origins that fOrigemTela flags, the value, the origin and E313 delete are locked.
        If fOrigemTela(txtOrigemTela.Text) = True Then
            txtE311VlrAjuste.Enabled = False
            txtOrigemTela.Enabled = False
            btnE313Excluir.Enabled = False
        End If

        ' The E313 list is reloaded for the entered row, passing Nothing because the handler is
        ' called directly.
        btnE313Refresh_Click(Nothing, Nothing)

        ' E313 editing is allowed only for origins 200 through 250 or 14, and this overrides the
        ' E313 delete lock set above. For example, "205" enables the buttons, while "000" gives
        ' Val 0 and disables them.
        If (Val(txtOrigemTela.Text) >= 200 And Val(txtOrigemTela.Text) <= 250) Or Val(txtOrigemTela.Text) = 14 Then
            btnE313Novo.Enabled = True
            btnE313Excluir.Enabled = True
            btnE313Salvar.Enabled = True
        Else
            btnE313Novo.Enabled = False
            btnE313Excluir.Enabled = False
            btnE313Salvar.Enabled = False
        End If
    End Sub

#Region "E313"
    '##############################################################################################################
    '########################################### TIPO FILHO ###################################################
    '##############################################################################################################
    Private Sub btnE313Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE313Novo.Click
        ' This is the same historic-database guard used for E311.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Acao is shared with E311, so after this an E311 Save would also insert.
        Acao = "I"
        gpE313.Enabled = True
        LimpaTela("E313")

        txtE313Participante.Focus()

        ' Key fields are set up for a new record, as in E311 New.
        TrataCamposChave("E313", False)

    End Sub

#End Region

End Class
