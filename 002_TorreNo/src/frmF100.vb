' Maintains F100 entries for one company (CaixaEntrada) and one competence month: it lists them in
' the grid, edits them through the form fields, and also toggles a "not used" mark, exports to
' Excel and prints two reports. The caller fills the public fields before the form loads. Load
' then builds the code combos and picks the competence, and every competence change re-checks
' whether that month is still open, storing the answer in OperacaoProibida. Entering a grid row
' loads the full record through F100.SelectRegistroF100 and locks its key fields (Acao "A"), while
' btnNovo unlocks them for a new entry (Acao "I"). btnSalvar sends whichever action is set to the
' F100 class, after CalculaValoresPISCOFINS and Consistencias have run.
Imports TORROREXFuncoes
Public Class frmF100
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the competence status is anything other than "A";
    ''' while True, the save, delete and "not used" actions stop before touching the database.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    Private DataMinima As Date
    Private CompetenciaInicial As Date


    ''' <summary>
    ''' Set to "S" by the caller when connected to the history database; Load then confines the
    ''' competence picker to MySettingsExercicioEscolhido, and new, save and delete refuse to run.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""

    Public RegimeTributario As String = ""

    ''' <summary>
    ''' These public fields are read in frmF100_Load, so the caller must assign them before the form
    ''' is shown; CaixaEntrada is passed as the company key to every F100, competence and
    ''' participant call.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    ''' <summary>
    ''' When "S", a successful save also updates the competence action status for "F100" and warns
    ''' the user to recalculate the tax.
    ''' </summary>
    Public TSPED As String = "N"
    Public PRD As String = "S"
    Public CaixaEntrada As String = ""
    Public CodContribuicao As String = ""
    ''' <summary>
    ''' "I" makes btnSalvar insert and "A" makes it alter; btnNovo sets "I", dtg_CellEnter sets "A",
    ''' and any other value makes the save skip both database calls.
    ''' </summary>
    Public Acao As String = ""

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""

    ''' <summary>
    ''' Participant details filled only by the lnkCadParticipante prompt and copied into every save;
    ''' LimpaTela never clears them, so they keep the last prompted participant until another prompt
    ''' returns a code.
    ''' </summary>
    Private RazaoSocial As String = ""
    Private Endereco As String = ""
    Private Numero As String = ""
    Private Bairro As String = ""
    Private CodMunicipio As String = ""
    Private CodPais As String = ""
    Private IE As String = ""
    Private CodSuframa As String = ""
    Private Complemento As String = ""
    Private UF As String = ""

    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""


    ''' <summary>
    ''' Filled from the loaded record's RAZAOSOCIAL when a grid row is entered, and printed in the
    ''' report header next to CaixaEntrada.
    ''' </summary>
    Private NomeCaixaEntrada As String = ""

    Private Sub frmF100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos filled here are never refilled by this form; LimpaTela and the IND_OPER
        ' handler only change their selected index, so each needs at least one item for
        ' SelectedIndex = 0 to work.
        Dim TAB As New TORROREXFuncoes.Tabelas

        Funcoes.CriaTabela_437(cmbNAT_BC_CRED, Nothing, Nothing, True, "")
        TAB.CriaTabelaIndicadorTipoOperacao(cmbIND_OPER)
        TAB.CriaTabelaIndicadorOrigemCredito(cmbIND_ORIG_CRED)
        Funcoes.CriaTabela_436(cmbCodCred, True)
        Funcoes.CriaTabela_435(cmbCodContribuicao, True, "")

        ' In history mode the picker is limited to the chosen year and starts at January;
        ' otherwise the starting month comes from the centralizer's current competence for this
        ' company. Setting Value here raises dtpCompetencia_ValueChanged.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31" & "/" & "12" & "/" & MySettingsExercicioEscolhido
        Else
            ' Relies on the current culture reading "01/MM/yyyy" day-first when the string is
            ' converted to Date; the value is overwritten two lines below by the one built from
            ' CompetenciaAtual's outputs.
            CompetenciaInicial = "01/" & Format(Now(), "MM/yyyy")
            Dim Competencia As String = ""
            Dim CompetenciaNumerica As String = ""
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            CurrCOMPETENCIA.CompetenciaAtual(CaixaEntrada, Competencia, CompetenciaNumerica)
            CompetenciaInicial = "01/" & CompetenciaNumerica & "/" & Competencia
            dtpCompetencia.Value = CompetenciaInicial
        End If

        ' The operation date starts on the competence date so a new entry already passes the "date
        ' not after competence" check in Consistencias.
        dtpDT_OPER.Value = dtpCompetencia.Value

        gp.Enabled = False

        txtCOD_CCUS.Enabled = False

        'SUBSTITUIÇÃO TRIBUTÁRIA COMO ENTIDADE RETIDOR - INÍCIO
        Dim PRD As String = ""
        Dim OBRIGA_STPIS As String = ""
        Dim DATA_INICIO_STPIS As String = ""

        Dim ST_CADESPIS_ENTIDADE_RETIDORA As String = ""
        Dim DATA_INICIO_CADESPIS_ENTIDADE_RETIDORA As String = ""
        Dim OBRIGA_STCOFINS As String = ""
        Dim DATA_INICIO_STCOFINS As String = ""
        Dim ST_CADESCOFINS_ENTIDADE_RETIDORA As String = ""
        Dim DATA_INICIO_CADESCOFINS_ENTIDADE_RETIDORA As String = ""

        ' Reads the company's tax flags from the centralizer into the locals above.
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, PRD, DATA_INICIO_STPIS, OBRIGA_STPIS, DATA_INICIO_STCOFINS, OBRIGA_STCOFINS, DATA_INICIO_CADESPIS_ENTIDADE_RETIDORA, ST_CADESPIS_ENTIDADE_RETIDORA, DATA_INICIO_CADESCOFINS_ENTIDADE_RETIDORA, ST_CADESCOFINS_ENTIDADE_RETIDORA, False, "")

        'SUBSTITUIÇÃO TRIBUTÁRIA COMO ENTIDADE RETIDOR - FIM

        BtnRelF100DespesasFrtSegOutDaAutomaticos.Enabled = False
        btnNaoUtilizar.Visible = False
        ' The "not used" button is only shown to users that UsuarioHomologacaoInterna accepts.
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then btnNaoUtilizar.Visible = True

    End Sub


    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' Nothing is checked until a SPED connection string has been given, so a value change
        ' raised before that does not query the competence status.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        Dim ANO As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim MES As String = Format(dtpCompetencia.Value.Month, "00")
        OperacaoProibida = False

        Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim Competencia As String = ""
        Dim CompetenciaNumerica As String = ""

        ' Competencia is reused as an output here and receives the status code; only "A" keeps the
        ' month editable, and any other value blocks save, delete and the "not used" toggle.
        CurrCOMPETENCIA.RetornarStatusCompetencia(CaixaEntrada, ANO, MES, Competencia, CompetenciaNumerica, "", "")
        If Competencia <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ' The grid is cleared rather than reloaded; the user must press refresh to list the new
        ' month's records, and btnNovo then resets the form into insert mode.
        dtg.DataSource = Nothing
        btnNovo_Click(Nothing, Nothing)
    End Sub


    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' In history mode this also shows the warning whenever the competence changes, because
        ' dtpCompetencia_ValueChanged calls this handler.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp.Enabled = True
        ' LimpaTela empties the CST combos; they are rebuilt only when an IND_OPER entry is
        ' picked, which the focus prompts the user to do.
        LimpaTela("F100")
        cmbIND_OPER.Focus()
        ' Unlocks the key fields, which dtg_CellEnter and a finished save lock.
        TrataCamposChave(False)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Recomputes VL_PIS and VL_COFINS from the current base and rate text before validation,
        ' so the stored values always match what is on screen at save time.
        CalculaValoresPISCOFINS()

        If Not Consistencias("F100") Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        Currf100.REG = "F100"


        Currf100.MES = Format(dtpCompetencia.Value.Month, "00")
        Currf100.ANO = Format(dtpCompetencia.Value.Year, "0000")

        ' Combo entries start with their code, so Mid takes the leading 1, 2 or 3 characters, e.g.
        ' the first two characters for CST; amounts go through as the typed text, with their
        ' thousands and decimal separators.
        Currf100.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
        Currf100.COD_PART = txtCOD_PART.Text.Trim
        Currf100.COD_ITEM = txtCOD_ITEM.Text.Trim
        Currf100.DT_OPER = dtpDT_OPER.Text
        Currf100.VL_OPER = txtVL_OPER.Text.Trim
        Currf100.CST_PIS = Mid(cmbCST_PIS.Text, 1, 2)
        Currf100.VL_BC_PIS = txtVL_BC_PIS.Text.Trim
        Currf100.ALIQ_PIS = txtALIQ_PIS.Text.Trim
        Currf100.VL_PIS = txtVL_PIS.Text.Trim

        Currf100.CST_COFINS = Mid(cmbCST_COFINS.Text, 1, 2)
        Currf100.VL_BC_COFINS = txtVL_BC_COFINS.Text.Trim
        Currf100.ALIQ_COFINS = txtALIQ_COFINS.Text.Trim
        Currf100.VL_COFINS = txtVL_COFINS.Text.Trim

        Currf100.NAT_BC_CRED = Mid(cmbNAT_BC_CRED.Text, 1, 2)
        Currf100.IND_ORIG_CRED = Mid(cmbIND_ORIG_CRED.Text, 1, 1)
        Currf100.COD_CTA = cmbCOD_CTA.Text.Trim
        Currf100.COD_CCUS = txtCOD_CCUS.Text.Trim

        Currf100.DESC_DOC_OPER = cmbDESC_DOC_OPER.Text.Trim

        Currf100.CodContribuicao = Mid(cmbCodContribuicao.Text, 1, 2)

        Currf100.NatRecPIS = txtNatRecPIS.Text
        Currf100.NatRecCOFINS = txtNatRecCOFINS.Text

        Currf100.CodCred = Mid(cmbCodCred.Text, 1, 3)


        ' These come from the participant prompt fields, not from the typed participant code, so
        ' they may describe an earlier prompted participant.
        Currf100.RAZAOSOCIAL = RazaoSocial
        Currf100.CODPAIS = CodPais
        Currf100.IE = IE
        Currf100.CODMUNICIPIO = CodMunicipio
        Currf100.UF = UF
        Currf100.CODSUFRAMA = CodSuframa
        Currf100.ENDERECO = Endereco
        Currf100.NUMERO = Numero
        Currf100.COMPLEMENTO = Complemento
        Currf100.BAIRRO = Bairro

        ' The outcome of the insert or alter is only reported as a message; the competence update,
        ' refresh and field lock below run either way.
        If Acao = "I" Then
            If Not Currf100.IncluirRegistroF100(TSPED, PRD) Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not Currf100.AlterarRegistroF100 Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        If TSPED = "S" Then
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringSPED)
            CurrCOMPETENCIA.AtualizaStatusAcaoCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), MySettingsUsuarioLogin, False, False, "F100")

            MsgBox("Atenção! Recalcule a Apuração do Imposto", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ' Refresh reloads the grid and clears the form; the group is then disabled and the key
        ' fields locked until the user picks a row or presses new.
        btnRefresh_Click(sender, e)
        gp.Enabled = False
        TrataCamposChave(True)
    End Sub
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The record to delete is identified by the key fields currently on screen, which
        ' dtg_CellEnter loaded from the selected row and locked against editing.
        Dim Currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Currf100.MES = Format(dtpCompetencia.Value.Month, "00")
        Currf100.ANO = dtpCompetencia.Value.Year
        Currf100.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
        Currf100.COD_PART = txtCOD_PART.Text.Trim
        Currf100.COD_ITEM = txtCOD_ITEM.Text.Trim
        Currf100.DT_OPER = dtpDT_OPER.Text
        Currf100.CST_PIS = Mid(cmbCST_PIS.Text, 1, 2)
        Currf100.CST_COFINS = Mid(cmbCST_COFINS.Text, 1, 2)
        Currf100.NAT_BC_CRED = Mid(cmbNAT_BC_CRED.Text, 1, 2)
        Currf100.COD_CTA = cmbCOD_CTA.Text.Trim

        If Not Currf100.ExcluirRegistroF100 Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clears the form first, so any unsaved edits are lost on every refresh; column formatting
        ' is only applied when the query returned rows, because FormataDataGridView addresses
        ' columns by name.
        LimpaTela("F100")
        Dim Currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Currf100.MES = Format(dtpCompetencia.Value.Month, "00")
        Currf100.ANO = dtpCompetencia.Value.Year

        Currf100.PopulaGridF100(dtg)

        If dtg.RowCount > 0 Then
            FormataDataGridView(dtg)
        End If

    End Sub


    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        ' Header cells raise this event with a negative row index, which must not be used to index
        ' Rows.
        If e.RowIndex < 0 Then Exit Sub

        gp.Enabled = True

        Acao = "A"

        LimpaTela("F100")


        Dim Currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Currf100.MES = Format(dtpCompetencia.Value.Month, "00")
        Currf100.ANO = dtpCompetencia.Value.Year

        ' The lookup key is taken from the row's cells, using the hidden COD_ITEM_Original column
        ' rather than the formatted COD_ITEM; the same fields are locked by TrataCamposChave so
        ' they cannot drift from the loaded record.
        Currf100.IND_OPER = dtg.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString
        Currf100.COD_PART = dtg.Rows(e.RowIndex).Cells("COD_PART").Value.ToString
        Currf100.COD_ITEM = dtg.Rows(e.RowIndex).Cells("COD_ITEM_Original").Value.ToString
        Currf100.DT_OPER = dtg.Rows(e.RowIndex).Cells("DT_OPER").Value.ToString
        Currf100.CST_PIS = dtg.Rows(e.RowIndex).Cells("CST_PIS").Value.ToString
        Currf100.CST_COFINS = dtg.Rows(e.RowIndex).Cells("CST_COFINS").Value.ToString
        Currf100.NAT_BC_CRED = dtg.Rows(e.RowIndex).Cells("NAT_BC_CRED").Value.ToString
        Currf100.COD_CTA = dtg.Rows(e.RowIndex).Cells("COD_CTA").Value.ToString
        Currf100.ALIQ_PIS = dtg.Rows(e.RowIndex).Cells("ALIQ_PIS").Value.ToString
        Currf100.ALIQ_COFINS = dtg.Rows(e.RowIndex).Cells("ALIQ_COFINS").Value.ToString

        ' If the record is not found the form stays cleared, but Acao is already "A" and the group
        ' enabled.
        If Not Currf100.SelectRegistroF100 Then Exit Sub

        NomeCaixaEntrada = Currf100.RAZAOSOCIAL

        Dim I As Integer

        ' IND_OPER must be selected first: its SelectedIndexChanged handler rebuilds the CST
        ' combos from the acquisition or sales table, and the CST loops below search those rebuilt
        ' lists.
        For I = 0 To cmbIND_OPER.Items.Count - 1
            If Mid(cmbIND_OPER.Items(I).ToString, 1, 1) = Currf100.IND_OPER Then
                cmbIND_OPER.SelectedIndex = I
                Exit For
            End If
        Next I
        ' Selecting a PIS CST also copies its index to the COFINS combo and writes a default rate;
        ' the COFINS loop that follows, and the rate assignments further down, replace those
        ' defaults with the stored values.
        For I = 0 To cmbCST_PIS.Items.Count - 1
            If cmbCST_PIS.Items(I).getValue.ToString = Currf100.CST_PIS Then
                cmbCST_PIS.SelectedIndex = I
                Exit For
            End If
        Next I
        For I = 0 To cmbCST_COFINS.Items.Count - 1
            If cmbCST_COFINS.Items(I).getValue.ToString = Currf100.CST_COFINS Then
                cmbCST_COFINS.SelectedIndex = I
                Exit For
            End If
        Next I
        For I = 0 To cmbIND_ORIG_CRED.Items.Count - 1
            If Mid(cmbIND_ORIG_CRED.Items(I).ToString, 1, 1) = Currf100.IND_ORIG_CRED Then
                cmbIND_ORIG_CRED.SelectedIndex = I
                Exit For
            End If
        Next I
        For I = 0 To cmbNAT_BC_CRED.Items.Count - 1
            If Mid(cmbNAT_BC_CRED.Items(I).ToString, 1, 2) = Currf100.NAT_BC_CRED Then
                cmbNAT_BC_CRED.SelectedIndex = I
                Exit For
            End If
        Next I
        For I = 0 To cmbCodContribuicao.Items.Count - 1
            If Mid(cmbCodContribuicao.Items(I).ToString, 1, 2) = Currf100.CodContribuicao Then
                cmbCodContribuicao.SelectedIndex = I
                Exit For
            End If
        Next I
        For I = 0 To cmbCodCred.Items.Count - 1
            If Mid(cmbCodCred.Items(I).ToString, 1, 3) = Currf100.CodCred Then
                cmbCodCred.SelectedIndex = I
                Exit For
            End If
        Next I

        txtCOD_PART.Text = Currf100.COD_PART
        ' Called directly to look the participant up and fill lblCOD_PART, since setting Text does
        ' not raise LostFocus.
        txtCOD_PART_LostFocus(sender, e)

        ' Automatic freight, insurance and other-expense records leave the item field empty on
        ' screen.
        If Not Currf100.DESC_DOC_OPER = "*** despesas frt+seg+outda automatico ***" Then
            txtCOD_ITEM.Text = Currf100.COD_ITEM
        End If
        dtpDT_OPER.Text = Currf100.DT_OPER
        ' CDec reads the stored amount under the current culture and "#,###0.00" shows it with
        ' grouping and two decimals, e.g. 1234.5 becomes 1.234,50 on a comma-decimal culture.
        txtVL_OPER.Text = CDec(Currf100.VL_OPER).ToString("#,###0.00")
        txtVL_BC_PIS.Text = CDec(Currf100.VL_BC_PIS).ToString("#,###0.00")
        txtALIQ_PIS.Text = Currf100.ALIQ_PIS
        txtVL_PIS.Text = CDec(Currf100.VL_PIS).ToString("#,###0.00")
        txtVL_BC_COFINS.Text = CDec(Currf100.VL_BC_COFINS).ToString("#,###0.00")
        txtALIQ_COFINS.Text = Currf100.ALIQ_COFINS
        txtVL_COFINS.Text = CDec(Currf100.VL_COFINS).ToString("#,###0.00")


        ' Reloads the account list for the nature just selected; this clears cmbCOD_CTA and
        ' cmbDESC_DOC_OPER, so it must run before the stored account and description are restored.
        cmbNAT_BC_CRED_SelectedIndexChanged(cmbNAT_BC_CRED, e)

        For I = 0 To cmbCOD_CTA.Items.Count - 1
            If cmbCOD_CTA.Items(I).ToString = Currf100.COD_CTA Then
                cmbCOD_CTA.SelectedIndex = I
                Exit For
            End If
        Next I

        ' If the stored account is not among the suggested ones, the list is replaced by that
        ' single account so it can still be shown selected.
        If Currf100.COD_CTA = "" Then
            cmbCOD_CTA.Text = ""
        ElseIf cmbCOD_CTA.SelectedIndex = -1 Then
            cmbCOD_CTA.Items.Clear()
            cmbCOD_CTA.Items.Add(Currf100.COD_CTA)
            cmbCOD_CTA.SelectedIndex = 0
        End If

        ' Reloads the description list for the restored account and competence before the stored
        ' description is matched.
        cmbCOD_CTA_Leave(cmbCOD_CTA, e)

        For I = 0 To cmbDESC_DOC_OPER.Items.Count - 1
            If cmbDESC_DOC_OPER.Items(I).ToString = Currf100.DESC_DOC_OPER Then
                cmbDESC_DOC_OPER.SelectedIndex = I
                Exit For
            End If
        Next I
        ' Whenever the record has a description, the list is reduced to just that description,
        ' whether or not the loop above found it.
        If Currf100.DESC_DOC_OPER.Trim.Length > 0 Then
            cmbDESC_DOC_OPER.Items.Clear()
            cmbDESC_DOC_OPER.Items.Add(Currf100.DESC_DOC_OPER)
            cmbDESC_DOC_OPER.SelectedIndex = 0
        End If

        txtCOD_CCUS.Text = Currf100.COD_CCUS
        txtNatRecPIS.Text = Currf100.NatRecPIS
        txtNatRecCOFINS.Text = Currf100.NatRecCOFINS

        btnExcluir.Enabled = True
        btnSalvar.Enabled = True

        TrataCamposChave(True)

        ' The report button is only usable on an automatic record; such records also cannot be
        ' saved or deleted from here, and Consistencias rejects them as well.
        If cmbDESC_DOC_OPER.Text = "*** despesas frt+seg+outda automatico ***" Then
            BtnRelF100DespesasFrtSegOutDaAutomaticos.Enabled = True
        Else
            BtnRelF100DespesasFrtSegOutDaAutomaticos.Enabled = False
        End If

        ' REGISTRO AUTOMÁTICO FRT+SEG+OUT DA NEMPODE SER ALTERADO MANUALMENTE
        If cmbDESC_DOC_OPER.Text.Trim = "*** despesas frt+seg+outda automatico ***" Then
            btnSalvar.Enabled = False
            btnExcluir.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Expects the query result to contain IND_OPER, COD_PART, COD_ITEM, DT_OPER, VL_OPER, CST_PIS,
    ''' CST_COFINS, NAT_BC_CRED, COD_CTA, ALIQ_PIS, ALIQ_COFINS, COD_ITEM_Original and NaoUtilizado;
    ''' a missing column makes the named lookups fail.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            .Columns("IND_OPER").HeaderText = "Tipo Operação"
            .Columns("COD_PART").HeaderText = "Participante"
            .Columns("COD_ITEM").HeaderText = "Item"
            .Columns("DT_OPER").HeaderText = "Data"
            .Columns("VL_OPER").HeaderText = "Valor"
            .Columns("CST_PIS").HeaderText = "Operação PIS"
            .Columns("CST_COFINS").HeaderText = "Operação COFINS"
            .Columns("NAT_BC_CRED").HeaderText = "Código Base Cálculo"
            .Columns("COD_CTA").HeaderText = "Conta Contábil"
            .Columns("ALIQ_PIS").HeaderText = "Aliq. PIS"
            .Columns("ALIQ_COFINS").HeaderText = "Aliq. COFINS"


            ' Kept in the grid, but hidden, because dtg_CellEnter reads it as the item key.
            .Columns("COD_ITEM_Original").Visible = False
        End With

        Dim J As Integer
        For J = 0 To dgv.ColumnCount - 1
            dgv.Columns(J).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next J

        Dim I As Integer
        For I = 0 To dgv.ColumnCount - 1
            If dgv.Columns(I).Name = "VL_OPER" Then
                For J = 0 To dgv.Rows.Count - 1
                    ' Points are swapped for commas before CDec, so a value read as "1234.5"
                    ' becomes "1234,5", which a comma-decimal culture parses as 1234.5 and shows
                    ' as 1.234,50; the cell keeps that text afterwards.
                    If IsNumeric(dgv.Item(I, J).Value.ToString.Trim) Then
                        dgv.Item(I, J).Value = CDec(dgv.Item(I, J).Value.ToString.Trim.Replace(".", ",")).ToString("#,###0.00")
                    End If
                Next J
                Exit For
            End If
        Next I

        For J = 0 To dtg.Rows.Count - 1
            ' Rows whose NaoUtilizado cell is "X" are drawn in red across all columns;
            ' btnNaoUtilizar_Click sets and clears that mark.
            If dgv.Rows(J).Cells("NaoUtilizado").Value = "X" Then
                For I = 0 To dgv.ColumnCount - 1
                    dgv.Item(I, J).Style.ForeColor = Color.Red
                Next I
            End If
        Next J

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim AlternatingCellStyle As New DataGridViewCellStyle
        AlternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = AlternatingCellStyle
        dgv.MultiSelect = True
        ' Read-only, full-row selection makes entering a cell act as choosing a record, and
        ' btnNaoUtilizar relies on exactly one selected row.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub


    Private Sub FormataValores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_OPER.LostFocus, _
        txtVL_BC_PIS.LostFocus, txtALIQ_PIS.LostFocus, txtVL_PIS.LostFocus, txtVL_BC_COFINS.LostFocus, txtALIQ_COFINS.LostFocus, _
            txtVL_COFINS.LostFocus
        ' sender is used late-bound here (Name, Text), which works only while Option Strict is
        ' off. Rates drop point separators, turn commas into points for Val and are rewritten with
        ' four decimals, e.g. "1,65" becomes 1.65 and shows as 1,6500 on a comma-decimal culture.
        If sender.name = "txtALIQ_PIS" Or sender.name = "txtALIQ_COFINS" Then
            sender.Text = Format(Val(sender.Text.Replace(".", "").replace(",", ".")), "#####0.0000")
        Else
            sender.Text = Funcoes.MyVal(sender.text).ToString("#,###.00")
            ' For operation types "0" and "1" both bases always follow VL_OPER, and for any other
            ' type they are forced to zero; this runs when any of the amount fields loses focus,
            ' including the base fields themselves.
            If Mid(cmbIND_OPER.Text, 1, 1) = "0" Or Mid(cmbIND_OPER.Text, 1, 1) = "1" Then
                txtVL_BC_PIS.Text = txtVL_OPER.Text
                txtVL_BC_COFINS.Text = txtVL_OPER.Text
            Else
                txtVL_BC_PIS.Text = "0,00"
                txtVL_BC_COFINS.Text = "0,00"
            End If

        End If

        CalculaValoresPISCOFINS()

    End Sub
    ''' <summary>
    ''' Strips point separators and turns the decimal comma into a point so Val can read the text,
    ''' then applies base times rate over 100. Example: base "1.000,00" and rate "1,65" give 1000 ×
    ''' 1.65 / 100 = 16.5, written as 16,50 on a comma-decimal culture. Empty fields read as 0, so
    ''' the result is 0,00.
    ''' </summary>
    Private Sub CalculaValoresPISCOFINS()
        'CALCULA VL PIS E VL COFINS
        txtVL_PIS.Text = Format(Val(txtVL_BC_PIS.Text.Trim.Replace(".", "").Replace(",", ".")) * Val(txtALIQ_PIS.Text.Trim.Replace(".", "").Replace(",", ".")) / 100, "###########0.00")
        txtVL_COFINS.Text = Format(Val(txtVL_BC_COFINS.Text.Trim.Replace(".", "").Replace(",", ".")) * Val(txtALIQ_COFINS.Text.Trim.Replace(".", "").Replace(",", ".")) / 100, "###########0.00")
    End Sub

    ''' <summary>
    ''' Checks the screen in a fixed order and stops at the first failure, showing one message and
    ''' often moving focus to the offending field; it returns True only when every check passes. The
    ''' Tabela argument is not read.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        Consistencias = False

        If cmbIND_OPER.Text.Trim.Length = 0 Then
            MsgBox("Tipo da Operação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbIND_OPER.DroppedDown = True
            Exit Function
        End If

        ' For type "0" both the participant and the credit-origin indicator are required; focus
        ' goes to the participant field in both cases.
        If Mid(cmbIND_OPER.Text, 1, 1) = "0" Then
            If txtCOD_PART.Text.Trim.Length = 0 Then
                MsgBox("Participante é Obrigatório Quando Tipo da Operação é de Aquisição", MsgBoxStyle.Information, "MENSAGEM")
                txtCOD_PART.Focus()
                Exit Function
            End If
            If cmbIND_ORIG_CRED.Text.Trim.Length = 0 Then
                MsgBox("O Campo Indicador de Origem do Crédito é obrigatório!", MsgBoxStyle.Information, "MENSAGEM")
                txtCOD_PART.Focus()
                Exit Function
            End If
        End If

        ' For types "1" and "2" an empty contribution code is accepted only when the COFINS CST is
        ' "08"; otherwise, if a default code is configured, the user may have it selected and
        ' validation continues, and refusing ends the validation.
        If (Mid(cmbIND_OPER.Text, 1, 1) = "1" Or Mid(cmbIND_OPER.Text, 1, 1) = "2") And cmbCodContribuicao.Text.Trim = "" Then
            If Mid(cmbCST_COFINS.Text, 1, 2) <> "08" Then
                If CodContribuicao <> "" Then
                    If MsgBox("Código de Contribuição Inválido. Deseja Utilizar o Default Configurado?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "MENSAGEM") = MsgBoxResult.Yes Then
                        Dim I As Integer
                        For I = 0 To cmbCodContribuicao.Items.Count - 1
                            If Mid(cmbCodContribuicao.Items(I).ToString, 1, 2) = CodContribuicao Then
                                cmbCodContribuicao.SelectedIndex = I
                                Exit For
                            End If
                        Next I
                    Else
                        Exit Function
                    End If
                Else
                    MsgBox("Código de Contribuição Inválido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            End If
        End If

        Dim DAT_INI As Date
        Dim DAT_INIA As Date
        Dim DAT_FIN As Date


        ' Finds the competence's last day by taking the first of the month, adding a month and
        ' stepping back a day; for a 30-day month DAT_FIM is "30". The date strings are built
        ' day-first and converted under the current culture.
        DAT_INI = "01/" & Month(dtpCompetencia.Value) & "/" & Year(dtpCompetencia.Value)
        DAT_INIA = DAT_INI.AddMonths(1)
        DAT_FIN = DAT_INIA.AddDays(-1)

        Dim DAT_FIM As String = DAT_FIN.Day

        Dim MENSAGEM As String

        If dtpDT_OPER.Value > CDate(DAT_FIM & "/" & Month(dtpCompetencia.Value) & "/" & Year(dtpCompetencia.Value)) Then
            MsgBox("DATA da OPERAÇÃO deve ser menor ou igual à competência", MsgBoxStyle.Information, "MENSAGEM")
            dtpDT_OPER.Focus()
            Exit Function
        End If

        '''''VALIDACOES PIS
        MENSAGEM = ""
        ' Operation type "0" is validated as "C" and every other type as "D", the same letters the
        ' IND_OPER handler uses to choose the CST tables.
        Dim Natureza As String = IIf(Mid(cmbIND_OPER.Text.Trim, 1, 1) = "0", "C", "D")

        Dim Currtab437 As New Tabelas
        ' Both coherence checks return an empty string when the combination is accepted and a
        ' message to show otherwise.
        MENSAGEM = Currtab437.ValidacaoCoerenciaPIS(Natureza, Mid(cmbCST_PIS.Text, 1, 2), txtALIQ_PIS.Text, "", txtNatRecPIS.Text, Mid(cmbNAT_BC_CRED.Text, 1, 2), Mid(cmbCodCred.Text, 1, 3))

        If MENSAGEM.Trim.Length <> 0 Then
            MsgBox(MENSAGEM, MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        MENSAGEM = Currtab437.ValidacaoCoerenciaCOFINS(Natureza, Mid(cmbCST_COFINS.Text, 1, 2), txtALIQ_COFINS.Text, "", txtNatRecCOFINS.Text, Mid(cmbNAT_BC_CRED.Text, 1, 2), Mid(cmbCodCred.Text, 1, 3))

        If MENSAGEM.Trim.Length <> 0 Then
            MsgBox(MENSAGEM, MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' Same separator handling as CalculaValoresPISCOFINS, so "0,00", empty text and negative
        ' values are all rejected.
        If Val(txtVL_OPER.Text.Replace(".", "").Replace(",", ".")) <= 0 Then
            MsgBox("Valor da Operação Obrigatório!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If


        If cmbCOD_CTA.Text.Trim.Length = 0 Then
            MsgBox("Preenchimento da Conta Contabil é Obrigatório!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If


        'ESSAS CHECAGENS VISAM RESPEITAR O TRATAMENTO DO F100 QUE NÃO PODE SER ALTERADO PELO USUÁRIO MANUALMENTE
        If cmbDESC_DOC_OPER.Text.Trim.Length <> 0 Then
            ' Blocks saving a record whose description is the automatic freight, insurance and
            ' other-expense marker, which btnSalvar would otherwise send as typed.
            If cmbDESC_DOC_OPER.Text.Trim = "*** despesas frt+seg+outda automatico ***" Then
                MsgBox("Registro Gerado Automaticamente no Processo de Cálculo do PIS/COFINS! Impossível Manutenção do mesmo.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Function
            End If
        End If


        Consistencias = True
    End Function


    ''' <summary>
    ''' Resets every input to empty and leaves the form ready for a new entry (delete disabled, save
    ''' enabled); the participant detail fields and Acao are not touched.
    ''' </summary>
    Private Sub LimpaTela(ByVal Tabela As String)
        ' The CST combos are emptied completely and only refilled by
        ' cmbIND_OPER_SelectedIndexChanged, so a CST cannot be picked until an operation type is
        ' chosen.
        cmbCST_PIS.DataSource = Nothing
        cmbCST_PIS.Items.Clear()

        cmbCST_COFINS.DataSource = Nothing
        cmbCST_COFINS.Items.Clear()

        cmbIND_OPER.SelectedIndex = -1

        cmbCST_PIS.SelectedIndex = -1
        cmbCST_COFINS.SelectedIndex = -1
        cmbIND_ORIG_CRED.SelectedIndex = -1

        ' Index 0 is required to exist in these three combos; changing the NAT_BC_CRED index
        ' raises its handler, which clears the account and description lists.
        cmbNAT_BC_CRED.SelectedIndex = 0
        cmbCodContribuicao.SelectedIndex = 0
        cmbCodCred.SelectedIndex = 0

        cmbNAT_BC_CRED.Enabled = False
        cmbCodContribuicao.Enabled = False
        cmbCodCred.Enabled = False

        txtCOD_PART.Text = ""
        txtCOD_ITEM.Text = ""
        txtVL_OPER.Text = ""
        txtVL_BC_PIS.Text = ""
        txtALIQ_PIS.Text = ""
        txtVL_PIS.Text = ""
        txtVL_BC_COFINS.Text = ""
        txtALIQ_COFINS.Text = ""
        txtVL_COFINS.Text = ""
        cmbCOD_CTA.Text = ""
        cmbCOD_CTA.Items.Clear()
        txtCOD_CCUS.Text = ""
        cmbDESC_DOC_OPER.Text = ""
        cmbDESC_DOC_OPER.Items.Clear()
        cmbDESC_DOC_OPER.SelectedIndex = -1

        txtNatRecPIS.Text = ""
        txtNatRecCOFINS.Text = ""

        lblCOD_PART.Text = ""
        lblCOD_ITEM.Text = ""

        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables all key fields, then disables them again when Desabilita is True; these are the
    ''' fields used to find a record, so they stay locked while an existing record is being edited.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbCOD_CTA.Enabled = True
        txtALIQ_PIS.Enabled = True
        txtALIQ_COFINS.Enabled = True
        cmbIND_OPER.Enabled = True
        txtCOD_PART.Enabled = True
        txtCOD_ITEM.Enabled = True
        dtpDT_OPER.Enabled = True
        cmbCST_PIS.Enabled = True
        cmbCST_COFINS.Enabled = True
        cmbNAT_BC_CRED.Enabled = True
        lnkCadParticipante.Enabled = True

        If Desabilita Then
            cmbCOD_CTA.Enabled = False
            txtALIQ_PIS.Enabled = False
            txtALIQ_COFINS.Enabled = False
            cmbIND_OPER.Enabled = False
            txtCOD_PART.Enabled = False
            txtCOD_ITEM.Enabled = False
            dtpDT_OPER.Enabled = False
            cmbCST_PIS.Enabled = False
            cmbCST_COFINS.Enabled = False
            cmbNAT_BC_CRED.Enabled = False
            lnkCadParticipante.Enabled = False
        End If

    End Sub

    Private Sub txtCOD_PART_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOD_PART.LostFocus

        If txtCOD_PART.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim currPART As New TORROREXFuncoes.Participante(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)

        ' SelectItem returns the participant's name, and an empty result is treated as an unknown
        ' code, which clears the field.
        lblCOD_PART.Text = currPART.SelectItem(txtCOD_PART.Text.Trim)
        If lblCOD_PART.Text.Trim.Length = 0 Then
            MsgBox("CÓDIGO DO PARTICIPANTE inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtCOD_PART.Text = ""
            Exit Sub
        Else
        End If


    End Sub

    Private Sub cmbIND_OPER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIND_OPER.SelectedIndexChanged
        If cmbIND_OPER.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        ' Type "0" loads the "C" CST tables and enables credit code, nature and credit origin
        ' while resetting and locking the contribution code; other types do the reverse and
        ' preselect the configured default contribution code when it is in the list.
        If Mid(cmbIND_OPER.Text, 1, 1) = "0" Then
            'TABELA CST PARA AQUISIÇÃO
            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCST_PIS, Nothing, "C")
            Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCST_COFINS, Nothing, "C")
            cmbCodCred.Enabled = True
            cmbNAT_BC_CRED.Enabled = True
            cmbCodContribuicao.SelectedIndex = 0
            cmbCodContribuicao.Enabled = False
            cmbIND_ORIG_CRED.Enabled = True
        Else
            'TABELA CST PARA VENDAS
            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCST_PIS, Nothing, "D")
            Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCST_COFINS, Nothing, "D")
            cmbCodCred.SelectedIndex = 0
            cmbCodCred.Enabled = False
            cmbNAT_BC_CRED.SelectedIndex = 0
            cmbNAT_BC_CRED.Enabled = False
            cmbCodContribuicao.Enabled = True
            Dim I As Integer
            For I = 0 To cmbCodContribuicao.Items.Count - 1
                If Mid(cmbCodContribuicao.Items(I).ToString, 1, 2) = CodContribuicao Then
                    cmbCodContribuicao.SelectedIndex = I
                    Exit For
                End If
            Next I
            cmbIND_ORIG_CRED.Enabled = False
        End If

        ' Calls the dependent handlers directly so rates and the account list are recomputed for
        ' the new table even when a combo index does not change.
        cmbCST_PIS_SelectedIndexChanged(sender, e)
        cmbCST_COFINS_SelectedIndexChanged(sender, e)
        cmbNAT_BC_CRED_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub txtNatRecPIS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNatRecPIS.LostFocus
        ' The COFINS revenue nature always follows the PIS one when the PIS field loses focus; the
        ' COFINS field can still be edited afterwards.
        txtNatRecCOFINS.Text = txtNatRecPIS.Text
    End Sub

    Private Sub lnkCadParticipante_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCadParticipante.LinkClicked
        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante
        frm.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        frm.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        frm.MySettingsIDCentralizador = MySettingsIDCentralizador
        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.EstaServidorHistorico = MySettingsEstaServidorHistorico
        frm.Text = "(SPED) - Cadastro de Participantes -    (" & CaixaEntrada & ")"
        frm.CaixaEntrada = CaixaEntrada
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.PromptNomePassado = ""
        ' Opens the participant register as a modal prompt; only a non-empty returned code
        ' replaces the participant fields and triggers the usual code validation.
        frm.ModoPrompt = True
        frm.ShowDialog()

        If frm.PromptCodigoRetorno.Trim.Length <> 0 Then
            txtCOD_PART.Text = frm.PromptCodigoRetorno.Trim
            RazaoSocial = frm.PromptRAZAOSOCIALRetorno.Trim
            Endereco = frm.PromptPARTENDERECORetorno.Trim
            Numero = frm.PromptPARTNUMRetorno.Trim
            Bairro = frm.PromptPARTBAIRRORetorno.Trim
            CodMunicipio = frm.PromptPARTCODMUNRetorno.Trim
            CodPais = frm.PromptPARTCODPAISRetorno.Trim
            IE = frm.PromptPARTIERetorno.Trim
            CodSuframa = frm.PromptPARTSUFRAMARetorno.Trim
            Complemento = frm.PromptPARTCOMPLRetorno.Trim
            UF = frm.PromptPARTUFRetorno.Trim
            txtCOD_PART_LostFocus(sender, e)
        End If

    End Sub

    Private Sub cmbCST_PIS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCST_PIS.SelectedIndexChanged

        ' The COFINS CST follows the PIS CST by position, which assumes both lists are built from
        ' matching tables in the same order; the COFINS handler then sets its own rate.
        If cmbCST_PIS.SelectedIndex <> -1 And cmbCST_COFINS.Items.Count <> 0 Then
            cmbCST_COFINS.SelectedIndex = cmbCST_PIS.SelectedIndex
        End If

        ' CST "01" and "50" get a default rate that depends on RegimeTributario: "R" gives 1,65
        ' for PIS (7,60 for COFINS below), anything else gives 0,65 (3,00); every other CST clears
        ' the rate, which makes the tax 0,00.
        If Mid(cmbCST_PIS.Text, 1, 2) = "01" Or Mid(cmbCST_PIS.Text, 1, 2) = "50" Then
            If RegimeTributario = "R" Then
                txtALIQ_PIS.Text = "1,65"
            Else
                txtALIQ_PIS.Text = "0,65"
            End If
        Else
            txtALIQ_PIS.Text = ""
        End If
        CalculaValoresPISCOFINS()
    End Sub

    Private Sub cmbCST_COFINS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCST_COFINS.SelectedIndexChanged

        If Mid(cmbCST_COFINS.Text, 1, 2) = "01" Or Mid(cmbCST_COFINS.Text, 1, 2) = "50" Then

            If RegimeTributario = "R" Then
                txtALIQ_COFINS.Text = "7,60"
            Else
                txtALIQ_COFINS.Text = "3,00"
            End If
        Else
            txtALIQ_COFINS.Text = ""
        End If
        CalculaValoresPISCOFINS()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If dtg.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Only asks for confirmation and shows a wait cursor; DoEvents lets the cursor change
        ' appear before the export runs.
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & _
                                "Exportar?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(dtg, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnRelF100DespesasFrtSegOutDaAutomaticos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRelF100DespesasFrtSegOutDaAutomaticos.Click
        ' Only runs when the grid has rows, although the report query itself uses only the
        ' competence and company.
        If dtg.Rows.Count > 0 Then
            RelF100DespesasFrtSegOutDaAutomaticos()
        End If

    End Sub

    ''' <summary>
    ''' Fetches the automatic-expense detail and a per-CST summary for the competence, copies them
    ''' into two typed report tables and shows them in a Crystal report with a subreport. Answering
    ''' Yes restricts the query to NATREC divergences and prints a subtitle saying so.
    ''' </summary>
    Private Sub RelF100DespesasFrtSegOutDaAutomaticos()
        Dim CodSQL As String = "N"

        If MsgBox("Deseja imprimir somente as divergencias entre NATREC (Cadastro x Escriturado)?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
            CodSQL = "S"
        End If

        Dim currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        currf100.MES = Format(dtpCompetencia.Value.Month, "00")
        currf100.ANO = dtpCompetencia.Value.Year

        Dim DT As New Data.DataTable
        Dim DTDESPESAS As New Data.DataTable

        ' This call is outside the Try, so errors while querying are not turned into the message
        ' box below.
        currf100.RelF100DespesasFrtSegOutDaAutomaticos(DT, DTDESPESAS, CodSQL)

        Dim MES As String = Format(dtpCompetencia.Value.Month, "00")
        Dim ANO As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            Dim RFDT As New Relatorio.DIVERGENCIASDataTable
            RFDT.Namespace = "RelF100DespesasFrtSegOutDa"
            Dim I As Integer
            Dim RFR As Relatorio.DIVERGENCIASRow

            For I = 0 To DT.Rows.Count - 1
                RFR = RFDT.NewRow
                With RFR
                    .DT_DOC = Mid(DT.Rows(I)("DT_DOC").ToString.Trim, 1, 10)
                    .COD_PART = DT.Rows(I)("COD_PART").ToString.Trim
                    .R150_PART_NOME = DT.Rows(I)("R150_PART_NOME").ToString.Trim
                    .NUM_DOC = DT.Rows(I)("NUM_DOC").ToString.Trim
                    .COD_MOD = DT.Rows(I)("COD_MOD").ToString.Trim
                    .COD_ITEM = DT.Rows(I)("C170_COD_ITEM").ToString.Trim
                    .C170_DESCR_COMPL = DT.Rows(I)("C170_DESCR_COMPL").ToString.Trim
                    ' CDec fails on empty or non-numeric text; such a failure stops the whole
                    ' report and is shown as an error message.
                    .VL_OPER = CDec(DT.Rows(I)("VL_OPER").ToString.Trim)
                    .C170_VL_FRT = CDec(DT.Rows(I)("C170_VL_FRT").ToString.Trim)
                    .C170_VL_SEG = CDec(DT.Rows(I)("C170_VL_SEG").ToString.Trim)
                    .C170_VL_OUT_DA = CDec(DT.Rows(I)("C170_VL_OUT_DA").ToString.Trim)
                    .C170_VL_BC_PIS = CDec(DT.Rows(I)("C170_VL_BC_PIS").ToString.Trim)
                    .C170_CST_PIS = DT.Rows(I)("C170_CST_PIS").ToString.Trim
                    .C170_ALIQ_PIS = CDec(DT.Rows(I)("C170_ALIQ_PIS").ToString.Trim)
                    .C170_VL_PIS = CDec(DT.Rows(I)("C170_VL_PIS").ToString.Trim)
                    .C170_ALIQ_COFINS = CDec(DT.Rows(I)("C170_ALIQ_COFINS").ToString.Trim)
                    .C170_VL_COFINS = CDec(DT.Rows(I)("C170_VL_COFINS").ToString.Trim)

                    ' Optional columns are placed into report fields with other names (Observacao
                    ' in Ativ39ICMS, NatRecCad in C470_COD_ITEM, NatRecNota in C481_CST_PIS), so
                    ' the report layout must read them from those fields.
                    If DT.Columns.Contains("Observacao") Then .Ativ39ICMS = DT.Rows(I)("Observacao").ToString.Trim
                    If DT.Columns.Contains("NatRecCad") Then .C470_COD_ITEM = DT.Rows(I)("NatRecCad").ToString.Trim
                    If DT.Columns.Contains("NatRecNota") Then .C481_CST_PIS = DT.Rows(I)("NatRecNota").ToString.Trim

                End With
                RFDT.Rows.Add(RFR)
            Next I


            Dim RFDTDESPESAS As New Relatorio.DIVERGENCIASDataTable
            RFDTDESPESAS.Namespace = "RelF100DespesasFrtSegOutDa"
            Dim RFRDESPESAS As Relatorio.DIVERGENCIASRow

            For I = 0 To DTDESPESAS.Rows.Count - 1
                RFRDESPESAS = RFDTDESPESAS.NewRow
                With RFRDESPESAS
                    .C170_DESCR_COMPL = DTDESPESAS.Rows(I)("TipoOperacao").ToString.Trim
                    .C170_CST_PIS = DTDESPESAS.Rows(I)("C170_CST_PIS").ToString.Trim
                    ' In the summary table the operation value is carried in the C170_ALIQ_PIS
                    ' field of the report row.
                    .C170_ALIQ_PIS = CDec(DTDESPESAS.Rows(I)("VL_OPER").ToString.Trim)
                    .C170_VL_PIS = CDec(DTDESPESAS.Rows(I)("C170_VL_PIS").ToString.Trim)
                    .C170_VL_COFINS = CDec(DTDESPESAS.Rows(I)("C170_VL_COFINS").ToString.Trim)

                End With
                RFDTDESPESAS.Rows.Add(RFRDESPESAS)
            Next I


            Dim sqlSUBDIVERGENCIA As String = ""

            If CodSQL = "S" Then
                sqlSUBDIVERGENCIA = "'" & "Notas/Itens com divergência de NatRec (Cadastro x Escriturado)" & "'"
            End If


            Dim DS As New DataSet
            Dim DSDESPESAS As New DataSet

            DS.Tables.Add(RFDT)
            DSDESPESAS.Tables.Add(RFDTDESPESAS)
            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim dd As New rpt_F100DespesasFrtSegOutDaAutomaticos

            rpt = dd
            rpt.SetDataSource(DS)
            rpt.Subreports("rpt_F100Despesas_ResumoPorCST").SetDataSource(DSDESPESAS)

            ' Formula texts are Crystal string literals, so the value is wrapped in single quotes
            ' and any quote inside is doubled, e.g. a name containing O'X becomes 'O''X - '
            ' followed by the code.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & (NomeCaixaEntrada & " - " & CaixaEntrada).Replace("'", "''") & "'"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & MES & "/" & ANO & "'"
            rpt.DataDefinition.FormulaFields("Title").Text = "'" & "1 - F100 - Automaticos (Frete + Seguro + Outras Despesas Acessórias)" & "'"
            rpt.DataDefinition.FormulaFields("SubMensagem").Text = sqlSUBDIVERGENCIA

            Dim frmViewer As New rptViewer
            frmViewer.rptDocument = rpt
            frmViewer.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        ' Disposes right after closing so the form cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub btnNaoUtilizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaoUtilizar.Click
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim NaoUtilizado As String = ""

        ' Acts on the single selected row: a row not marked "X" is marked, and a marked row gets
        ' an empty mark, so repeated clicks toggle it.
        If dtg.SelectedRows.Count <> 1 Then Exit Sub
        If dtg.SelectedRows(0).Cells("NaoUtilizado").Value <> "X" Then
            NaoUtilizado = "X"
        End If

        Dim currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Try
            currf100.MES = Format(dtpCompetencia.Value.Month, "00")
            currf100.ANO = Format(dtpCompetencia.Value.Year, "0000")

            ' The record is identified from the form fields, which dtg_CellEnter filled when the
            ' row was entered, not from the selected row's cells.
            currf100.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
            currf100.COD_PART = txtCOD_PART.Text.Trim
            currf100.COD_ITEM = txtCOD_ITEM.Text.Trim
            currf100.DT_OPER = dtpDT_OPER.Text
            currf100.CST_PIS = Mid(cmbCST_PIS.Text, 1, 2)
            currf100.CST_COFINS = Mid(cmbCST_COFINS.Text, 1, 2)
            currf100.NAT_BC_CRED = Mid(cmbNAT_BC_CRED.Text, 1, 2)

            currf100.NaoUtilizaF100(NaoUtilizado)
            btnRefresh_Click(Nothing, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the account suggestions whenever the nature changes and then the description list
    ''' for the chosen account; any exception ends the handler with whatever lists exist at that
    ''' point.
    ''' </summary>
    Private Sub cmbNAT_BC_CRED_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNAT_BC_CRED.SelectedIndexChanged
        Try
            cmbCOD_CTA.Text = ""
            cmbCOD_CTA.Items.Clear()
            cmbDESC_DOC_OPER.Text = ""
            cmbDESC_DOC_OPER.Items.Clear()
            ' An acquisition with no nature selected leaves both lists empty.
            If Mid(cmbIND_OPER.Text, 1, 1) = "0" And Mid(cmbNAT_BC_CRED.Text, 1, 2) = "" Then Exit Sub

            Dim currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            currf100.BuscaUltimaCOD_CTA(Mid(cmbNAT_BC_CRED.Text, 1, 2), cmbCOD_CTA, Mid(cmbIND_OPER.Text, 1, 1))
            ' With two or more suggestions the entry at index 1 is preselected; with fewer,
            ' nothing is selected.
            If cmbCOD_CTA.Items.Count >= 2 Then
                cmbCOD_CTA.SelectedIndex = 1
            End If

            cmbCOD_CTA_Leave(cmbCOD_CTA, e)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the description suggestions for the typed account in the competence month,
    ''' preselecting index 1 when there are at least two; errors are ignored and leave the list
    ''' empty.
    ''' </summary>
    Private Sub cmbCOD_CTA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCOD_CTA.Leave
        Try
            cmbDESC_DOC_OPER.Text = ""
            cmbDESC_DOC_OPER.Items.Clear()

            Dim currf100 As New F100(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            currf100.BuscaUltimaCOD_CTADescricao(cmbCOD_CTA.Text, cmbDESC_DOC_OPER, dtpCompetencia.Value.Month, dtpCompetencia.Value.Year)
            If cmbDESC_DOC_OPER.Items.Count < 2 Then Exit Sub
            cmbDESC_DOC_OPER.SelectedIndex = 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HelpRelF100()

    End Sub

    ''' <summary>
    ''' Shows the rules of the automatic freight, insurance and other-expense report as text in the
    ''' generic help report. The whole message is carried in the COD_PART field of a single DTE113
    ''' row, and the title goes through Funcoes.aspas into the Titulo formula.
    ''' </summary>
    Public Sub HelpRelF100()
        Dim Titulo As String = "Relatório F100 - Frt+ Seg+ Out Despesas Automática "
        Dim Mensagem As String
        '----------- Mensagem-------------------
        Mensagem = ""
        Mensagem = " Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 1- Critérios/Regras de listagem das Notas no Relatório:  " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	a-	Notas Fiscais de Saídas Modelo 55; " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	b-	Notas Fiscais que tenham o Destaque de Valor de Frete, Seguros e Outras Despesas no XML; " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	c-	São consideradas apenas Notas Fiscais de Receita de Mercadoria/Produto; " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	d-	Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas. " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= vbNewLine & vbNewLine

        Mensagem &= " 2- Como são Preenchidas as Colunas;  " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	a-	As Colunas DT_DOC, NUM_DOC, MOD, PRODUTO, DESCRIÇÃO, FRETE, SEGURO e OUTRAS DA são preenchidas de acordo com a Escrituração;  " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	b-	As Colunas CST e Alíquota de Pis/Cofins são preenchidas de acordo com a Aba de Impostos Federais do Cadastro de Produtos para ""Clientes com Revisão Tributária""; " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	c-	As Colunas CST e Alíquota de Pis/Cofins são preenchidas de acordo com a escrituração para ""Clientes sem Revisão Tributária""; " & vbNewLine & vbNewLine & vbNewLine
        Mensagem &= " 	d-	A Coluna de Base de Cálculo é preenchida de acordo com a Fórmula: Frete + Seguro + Outras DA de acordo com a escrituração. " & vbNewLine & vbNewLine & vbNewLine

        Dim RFDT As New Relatorio.DTE113DataTable
        RFDT.Namespace = "DTE113"
        Dim RFR As Relatorio.DTE113Row
        RFR = RFDT.NewRow
        With RFR
            .COD_PART = Mensagem
        End With
        RFDT.Rows.Add(RFR)

        Try
            Dim DS As New DataSet
            DS.Tables.Add(RFDT)
            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim dd As New rpt_Help_Regras
            rpt = dd
            rpt.SetDataSource(DS)
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(Titulo)
            If RFDT.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmViewer As New rptViewer
            frmViewer.rptDocument = rpt
            frmViewer.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub
End Class
