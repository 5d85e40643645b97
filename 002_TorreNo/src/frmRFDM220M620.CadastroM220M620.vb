' Maintains four kinds of adjustment record (M220, M620, M215 and M615), each on its own tab with
' code combos, entry fields and a grid. Load fills the fixed code lists, sets each reference date
' to the first day of the working month, clears each tab and reloads its grid, and drops the M215
' and M615 tabs for periods before a cutoff. Each database action builds a fresh M220M620 object
' from Ano, Mes and CaixaEntradaMatriz, adding CaixaEntrada only when TSPED is "S", copies screen
' fields into it and calls the record-specific method. The form-level Acao, "I" after Novo and "A"
' after picking a grid row, decides whether Salvar inserts or alters, and HouveRegSalvo is raised
' by any successful save or delete.
Imports RaldaTor
Imports TORROREXFuncoes

Partial Public Class frmRFDM220M620
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each tab is set up in the same order: reference date, contribution-code combo,
    ''' adjustment-code and indicator lists, then a screen clear and a grid reload, so a grid is
    ''' only filled once its combos exist.
    ''' </summary>
    Private Sub frmRFDM220M620_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The string is built day first and parsed by CDate with the current culture; with Mes
        ' "03" and Ano "2020" it becomes "01/03/2020", which is 1 March only where the culture
        ' reads the day first.
        dtpDT_REFM220.Value = CDate("01/" & Mes & "/" & Ano)

        '=====================================================================
        'M220
        '=====================================================================

        Dim _PisCofins As New PisCofins(TSPED)

        ' The same helper and arguments fill all four contribution-code combos, so their item
        ' texts share one format, and save and row-enter read the first two characters of the
        ' chosen item as COD_CONT.
        Funcoes.CriaTabela_435(cmbCodContribuicaoM220, True, RegimeTributario)


        ' Every item starts with a two-character code that save, delete and row-enter read back by
        ' position, so edited texts must keep the "NN-" prefix; "01-Ajuste..." is stored as "01".
        cmbCOD_AJM220.Items.Clear()
        cmbCOD_AJM220.Items.Add("01-Ajuste Oriundo de Ação Judicial")
        cmbCOD_AJM220.Items.Add("02-Ajuste Oriundo de Processo Administrativo")
        cmbCOD_AJM220.Items.Add("03-Ajuste Oriundo da Legislação Tributária")
        cmbCOD_AJM220.Items.Add("04-Ajuste Oriundo Especificamente do RTT")
        cmbCOD_AJM220.Items.Add("05-Ajuste Oriundo de Outras Situações")
        cmbCOD_AJM220.Items.Add("06-Estorno")
        cmbCOD_AJM220.Items.Add("07-Ajuste Oriundo da Legislação Tributária – Adoção do Regime de Caixa – CPRB")
        cmbCOD_AJM220.Items.Add("08-Ajuste Oriundo da Legislação Tributária – Diferimento de Valores a Recolher no Período – CPRB")
        cmbCOD_AJM220.Items.Add("09-Ajuste Oriundo da Legislação Tributária – Adição de Valores Diferidos em Período(s) Anterior(es) – CPRB")


        ' Only the first character is stored as IND_AJ, so "1-Ajuste de acréscimo" saves as "1"
        ' and row-enter matches on that character.
        cmbIND_AJM220.Items.Clear()
        cmbIND_AJM220.Items.Add("0-Ajuste de redução")
        cmbIND_AJM220.Items.Add("1-Ajuste de acréscimo")

        ' The entry panels stay disabled until Novo is pressed or a grid row is entered, which
        ' also sets Acao before any save.
        tsM220.Visible = True
        gp.Enabled = False
        GroupBox1.Enabled = False

        'Limpa Telas
        LimpaTelaValores("220")

        ' The refresh handler is called directly with Load's arguments; it clears the M220 fields
        ' and refills the grid.
        btnRefreshAjusteM220_Click(sender, e)


        '=====================================================================
        'M620
        '=====================================================================

        dtpDT_REFM620.Value = CDate("01/" & Mes & "/" & Ano)


        Funcoes.CriaTabela_435(cmbCodContribuicaoM620, True, RegimeTributario)


        cmbCOD_AJM620.Items.Clear()
        cmbCOD_AJM620.Items.Add("01-Ajuste Oriundo de Ação Judicial")
        cmbCOD_AJM620.Items.Add("02-Ajuste Oriundo de Processo Administrativo")
        cmbCOD_AJM620.Items.Add("03-Ajuste Oriundo da Legislação Tributária")
        cmbCOD_AJM620.Items.Add("04-Ajuste Oriundo Especificamente do RTT")
        cmbCOD_AJM620.Items.Add("05-Ajuste Oriundo de Outras Situações")
        cmbCOD_AJM620.Items.Add("06-Estorno")
        cmbCOD_AJM620.Items.Add("07-Ajuste Oriundo da Legislação Tributária – Adoção do Regime de Caixa – CPRB")
        cmbCOD_AJM620.Items.Add("08-Ajuste Oriundo da Legislação Tributária – Diferimento de Valores a Recolher no Período – CPRB")
        cmbCOD_AJM620.Items.Add("09-Ajuste Oriundo da Legislação Tributária – Adição de Valores Diferidos em Período(s) Anterior(es) – CPRB")

        cmbIND_AJM620.Items.Clear()
        cmbIND_AJM620.Items.Add("0-Ajuste de redução")
        cmbIND_AJM620.Items.Add("1-Ajuste de acréscimo")

        tsM620.Visible = True

        'Limpa Telas
        LimpaTelaValores("620")

        ' Same direct call as for M220, refilling the M620 grid after its combos are built.
        btnRefreshAjusteM620_Click(sender, e)

        ' Cleared after the grids load so that only saves and deletes made while the form is open
        ' raise the flag.
        HouveRegSalvo = False

        ' Both buttons are shown here, but row-enter enables each one only for a row whose
        ' description equals a fixed marker text.
        btnNaoUtilizarM220.Visible = True
        btnNaoUtilizarM620.Visible = True


        '=====================================================================
        'M215
        '=====================================================================

        If CDate(Ano & "/" & Mes) < CDate("2019/01") Then
            ' A period before the cutoff in the condition above, for instance the month just
            ' before it, takes this branch and loses both tabs, so none of the M215 and M615 setup
            ' below runs.
            tab.TabPages.Remove(tpM215)
            tab.TabPages.Remove(tpM615)

        Else

            dtpDT_REFM215.Value = CDate("01/" & Mes & "/" & Ano)

            Funcoes.CriaTabela_435(cmbCodContribuicaoM215, True, RegimeTributario)

            cmbCOD_AJM215.Items.Clear()
            cmbCOD_AJM215.Items.Add("01-Vendas Canceladas de Receitas Tributadas em Períodos Anteriores")
            cmbCOD_AJM215.Items.Add("02-Devoluções de Vendas Tributadas em Períodos Anteriores")
            cmbCOD_AJM215.Items.Add("21-ICMS a Recolher Sobre Operações próprias")
            cmbCOD_AJM215.Items.Add("41-Outros Valores a Excluir, Vinculados a Decisão Judicial")
            cmbCOD_AJM215.Items.Add("42-Outros Valores a Excluir, Não Vinculados a Decisão Judicial")

            cmbIND_AJM215.Items.Clear()
            cmbIND_AJM215.Items.Add("0-Ajuste de redução")
            cmbIND_AJM215.Items.Add("1-Ajuste de acréscimo")

            tsM215.Visible = True

            ' True is the state row-enter and save use for a loaded record; Novo passes False when
            ' it starts a new entry.
            TrataCamposChaveM215(True)

            'Limpa Telas
            LimpaTelaValores("215")

            ' Reloads the M215 grid after its combos and fields are ready.
            btnRefreshAjusteM215_Click(sender, e)

            dtpDT_REFM620.Value = CDate("01/" & Mes & "/" & Ano)
            '=====================================================================
            'M615
            '=====================================================================

            dtpDT_REFM615.Value = CDate("01/" & Mes & "/" & Ano)

            Funcoes.CriaTabela_435(cmbCodContribuicaoM615, True, RegimeTributario)

            cmbCOD_AJM615.Items.Clear()
            cmbCOD_AJM615.Items.Add("01-Vendas Canceladas de Receitas Tributadas em Períodos Anteriores")
            cmbCOD_AJM615.Items.Add("02-Devoluções de Vendas Tributadas em Períodos Anteriores")
            cmbCOD_AJM615.Items.Add("21-ICMS a Recolher Sobre Operações próprias")
            cmbCOD_AJM615.Items.Add("41-Outros Valores a Excluir, Vinculados a Decisão Judicial")
            cmbCOD_AJM615.Items.Add("42-Outros Valores a Excluir, Não Vinculados a Decisão Judicial")

            cmbIND_AJM615.Items.Clear()
            cmbIND_AJM615.Items.Add("0-Ajuste de redução")
            cmbIND_AJM615.Items.Add("1-Ajuste de acréscimo")

            tsM615.Visible = True

            ' Same key-field state as used for M215 above.
            TrataCamposChaveM615(True)

            'Limpa Telas
            LimpaTelaValores("615")

            btnRefreshAjusteM615_Click(sender, e)

        End If


        ' The PIS tax-code list is built with "C" only when the M215 indicator text starts with
        ' "0"; any other text, empty text included, selects "D".
        If Mid(cmbIND_AJM215.Text, 1, 1) = "0" Then
            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCST_PIS, Nothing, "C")
        Else
            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCST_PIS, Nothing, "D")
        End If


        ' The COFINS list follows the M615 indicator the same way: "0" gives "C", anything else
        ' "D".
        If Mid(cmbIND_AJM615.Text, 1, 1) = "0" Then
            Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCST_COFINS, Nothing, "C")
        Else
            Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCST_COFINS, Nothing, "D")
        End If


    End Sub
    'fim frmRFDM220M620_Load
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoM220.Click,
                                                                                    btnNovoM620.Click,
                                                                                    btnNovoM215.Click,
                                                                                    btnNovoM615.Click
        ' Marks the next Salvar as an insert; row-enter switches this back to "A".
        Acao = "I"
        gp.Enabled = True
        GroupBox1.Enabled = True


        ' The sender is read late-bound by control name, so renaming a Novo button changes which
        ' tab this branch serves.
        If sender.name = "btnNovoM220" Then
            LimpaTelaValores("220")
            cmbIND_AJM220.Focus()
            TrataCamposChaveM220(False)

        ElseIf sender.name = "btnNovoM620" Then
            LimpaTelaValores("620")
            cmbIND_AJM620.Focus()
            TrataCamposChaveM620(False)

        ElseIf sender.name = "btnNovoM215" Then
            LimpaTelaValores("215")
            cmbIND_AJM215.Focus()
            TrataCamposChaveM215(False)

        Else
            LimpaTelaValores("615")
            cmbIND_AJM615.Focus()
            TrataCamposChaveM615(False)

        End If

    End Sub
    'fim btnNovo_Click

    Private Sub btnSalvarM220_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarM220.Click
        Dim objM220M620 As M220M620

        '======================================================================================================  
        'Verificar Consistencias
        '======================================================================================================  
        If OperacaoProibida Then
            ' 64 is the information icon of MsgBox; the save stops before validation when
            ' OperacaoProibida is set.
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", 64, "MENSAGEM")
            Exit Sub
        End If


        ' ConsistenciasM220 returns False to stop the save; its checks run before the user is
        ' asked to confirm.
        If ConsistenciasM220() = False Then
            Exit Sub
        End If

        '======================================================================================================  
        'Salvar a Operação
        '======================================================================================================  
        If MsgBox("Deseja Salvar o Registro?", 4 + 32, "MENSAGEM") = 7 Then
            ' 4 + 32 asks a Yes/No question with the question icon, and 7 is the No answer, which
            ' cancels.
            Exit Sub
        End If

        ' Only when TSPED is "S" is CaixaEntrada passed; otherwise an empty string is sent in its
        ' place.
        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If


        ' Mid does not fail on short text, so an empty combo gives an empty COD_CONT.
        objM220M620.COD_CONT = Mid(cmbCodContribuicaoM220.Text, 1, 2)
        ' Unlike Mid, Substring(0, 2) raises an exception when the trimmed text has fewer than two
        ' characters, so a code item must be selected by this point.
        objM220M620.COD_AJ = cmbCOD_AJM220.Text.Trim().Substring(0, 2)
        objM220M620.NUM_DOC = txtNUM_DOCM220.Text.Trim()
        objM220M620.IND_AJ = Mid(cmbIND_AJM220.Text, 1, 1)
        ' The value goes over as the trimmed text of the box; any number conversion is left to the
        ' M220M620 object.
        objM220M620.VL_AJ = txtVL_AJM220.Text.Trim()
        objM220M620.DT_REF = dtpDT_REFM220.Text
        objM220M620.DESCR_AJ = txtDESCR_AJM220.Text

        ' With Acao neither "I" nor "A", nothing is written, but the grid is still refreshed
        ' below.
        If Acao = "I" Then

            If Not objM220M620.IncluirRegistroM220() Then
                MsgBox("Inclusão Não Efetuada!", 64, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If

        ElseIf Acao = "A" Then

            If Not objM220M620.AlterarRegistroM220() Then
                MsgBox("Alteração Não Efetuada!", 64, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If

        End If

        ' Refreshing also clears the entry fields, so the screen shows the grid as stored rather
        ' than what was typed.
        btnRefreshAjusteM220_Click(sender, e)

        ' Disables the entry panel until Novo or a row pick enables it again.
        gp.Enabled = False

        TrataCamposChaveM220(True)

    End Sub
    'fim btnSalvarM220_Click

    Private Sub btnSalvarM620_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarM620.Click
        Dim objM220M620 As M220M620

        '======================================================================================================  
        'Verificar Consistencias
        '======================================================================================================  
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", 64, "MENSAGEM")
            Exit Sub
        End If


        If ConsistenciasM620() = False Then
            Exit Sub
        End If

        '======================================================================================================  
        'Salvar a Operação
        '======================================================================================================  
        If MsgBox("Deseja Salvar o Registro?", 4 + 32, "MENSAGEM") = 7 Then
            Exit Sub
        End If

        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' Fields are copied from the M620 tab with the same prefix rules as the M220 save.
        objM220M620.COD_CONT = Mid(cmbCodContribuicaoM620.Text, 1, 2)

        objM220M620.COD_AJ = cmbCOD_AJM620.Text.Trim().Substring(0, 2)
        objM220M620.NUM_DOC = txtNUM_DOCM620.Text.Trim()
        objM220M620.IND_AJ = Mid(cmbIND_AJM620.Text, 1, 1)
        objM220M620.VL_AJ = txtVL_AJM620.Text.Trim()
        objM220M620.DT_REF = dtpDT_REFM620.Text
        objM220M620.DESCR_AJ = txtDESCR_AJM620.Text

        ' The same Acao value drives this tab, so a Novo on one tab followed by a save here also
        ' inserts.
        If Acao = "I" Then

            If Not objM220M620.IncluirRegistroM620() Then
                MsgBox("Inclusão Não Efetuada!", 64, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If

        ElseIf Acao = "A" Then

            If Not objM220M620.AlterarRegistroM620() Then
                MsgBox("Alteração Não Efetuada!", 64, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If

        End If

        btnRefreshAjusteM620_Click(sender, e)

        gp.Enabled = False

        TrataCamposChaveM620(True)

    End Sub
    'fim btnSalvarM620_Click

    Private Sub btnExcluirM220_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirM220.Click
        Dim objM220M620 As M220M620

        '======================================================================================================  
        'Verificar Consistencias
        '======================================================================================================  
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", 64, "MENSAGEM")
            Exit Sub
        End If


        ' Delete runs the same validation as save, so the combos must hold valid codes before a
        ' record can be removed.
        If ConsistenciasM220() = False Then
            Exit Sub
        End If

        '======================================================================================================  
        'Excluir a Operação
        '======================================================================================================  
        If MsgBox("Deseja Excluir o Registro?", 4 + 32, "MENSAGEM") = 7 Then
            Exit Sub
        End If

        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' Only the key fields and the description are filled; indicator, value and date are left
        ' unset for the delete.
        objM220M620.COD_CONT = Mid(cmbCodContribuicaoM220.Text, 1, 2)
        objM220M620.COD_AJ = cmbCOD_AJM220.Text.Trim().Substring(0, 2)
        objM220M620.NUM_DOC = txtNUM_DOCM220.Text.Trim()
        objM220M620.DESCR_AJ = txtDESCR_AJM220.Text

        If Not objM220M620.ExcluirRegistroM220(False) Then
            MsgBox("Exclusão Não Efetuada!", 64, "MENSAGEM")
        Else
            ' A successful delete raises the same flag as a save.
            HouveRegSalvo = True
        End If

        ' Unlike save, the entry panel and key fields are left as they were; only the grid and
        ' fields are refreshed.
        btnRefreshAjusteM220_Click(sender, e)

    End Sub
    'fim btnExcluirM220_Click

    Private Sub btnExcluirM620_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirM620.Click
        Dim objM220M620 As M220M620

        '======================================================================================================  
        'Verificar Consistencias
        '======================================================================================================  
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", 64, "MENSAGEM")
            Exit Sub
        End If


        If ConsistenciasM620() = False Then
            Exit Sub
        End If

        '======================================================================================================  
        'Excluir a Operação
        '======================================================================================================  
        If MsgBox("Deseja Excluir o Registro?", 4 + 32, "MENSAGEM") = 7 Then
            Exit Sub
        End If

        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        objM220M620.COD_CONT = Mid(cmbCodContribuicaoM620.Text, 1, 2)
        objM220M620.COD_AJ = cmbCOD_AJM620.Text.Trim().Substring(0, 2)
        objM220M620.NUM_DOC = txtNUM_DOCM620.Text.Trim()
        objM220M620.DESCR_AJ = txtDESCR_AJM620.Text

        ' Mirrors the M220 delete, using the M620 combos and fields.
        If Not objM220M620.ExcluirRegistroM620(False) Then
            MsgBox("Exclusão Não Efetuada!", 64, "MENSAGEM")
        Else
            HouveRegSalvo = True
        End If

        btnRefreshAjusteM620_Click(sender, e)

    End Sub
    'fim btnExcluirM620_Click

    Private Sub btnRefreshAjusteM220_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshAjusteM220.Click
        Dim objM220M620 As M220M620

        'refresh no grid
        Call LimpaTelaValores("220")

        ' A new object is built each time, so the grid always shows what the database holds for
        ' the current period.
        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' FormataDataGridView is called here without checking that the grid received columns.
        objM220M620.PopulaGridM220(dtgM220)
        Call FormataDataGridView(dtgM220)

    End Sub

    Private Sub btnRefreshAjusteM620_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshAjusteM620.Click
        Dim objM220M620 As M220M620

        'refresh no grid
        Call LimpaTelaValores("620")

        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        objM220M620.PopulaGridM620(dtgM620)
        ' Formatting is skipped when the fill produced no columns.
        If dtgM620.Columns.Count > 0 Then
            Call FormataDataGridView(dtgM620)
        End If

    End Sub

    Private Sub dtg_RowEnterM220(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgM220.RowEnter
        Dim objM220M620 As M220M620
        Dim i As Integer, dgw As Integer


        ' Negative row indexes come from events outside the data rows and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp.Enabled = True

        ' Entering a row turns the next Salvar into an alteration of that record.
        Acao = "A"

        'Limpa Telas
        LimpaTelaValores("220")


        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' The grid must expose COD_CONT, COD_AJ and NUM_DOC columns; these three values are the
        ' key SelectRegistroM220 uses to load the rest.
        objM220M620.COD_CONT = dtgM220.Rows(e.RowIndex).Cells("COD_CONT").Value.ToString
        objM220M620.COD_AJ = dtgM220.Rows(e.RowIndex).Cells("COD_AJ").Value.ToString
        objM220M620.NUM_DOC = dtgM220.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString


        ' When the lookup fails the fields stay cleared while Acao remains "A".
        If Not objM220M620.SelectRegistroM220() Then
            Exit Sub
        End If

        ' Combo items are matched by their code prefix; if none matches, the selection left by the
        ' clear above stays.
        For i = 0 To cmbCodContribuicaoM220.Items.Count - 1
            If Mid(cmbCodContribuicaoM220.Items(i).ToString, 1, 2) = objM220M620.COD_CONT Then
                cmbCodContribuicaoM220.SelectedIndex = i
                Exit For
            End If
        Next

        For dgw = 0 To cmbIND_AJM220.Items.Count - 1
            If Mid(cmbIND_AJM220.Items(dgw).ToString, 1, 1) = objM220M620.IND_AJ Then
                cmbIND_AJM220.SelectedIndex = dgw
                Exit For
            End If
        Next

        For dgw = 0 To cmbCOD_AJM220.Items.Count - 1
            If Mid(cmbCOD_AJM220.Items(dgw).ToString, 1, 2) = objM220M620.COD_AJ Then
                cmbCOD_AJM220.SelectedIndex = dgw
                Exit For
            End If
        Next


        ' The value and date come back from the record as loaded, not from the grid cells.
        txtNUM_DOCM220.Text = objM220M620.NUM_DOC
        txtVL_AJM220.Text = objM220M620.VL_AJ
        dtpDT_REFM220.Text = objM220M620.DT_REF
        txtDESCR_AJM220.Text = objM220M620.DESCR_AJ

        btnExcluirM220.Enabled = True
        ' Key fields are set to the loaded-record state so that an alteration works on the same
        ' key.
        TrataCamposChaveM220(True)
        btnNaoUtilizarM220.Enabled = False

        ' Only a record whose description equals this fixed text enables the not-use button; any
        ' other record leaves it disabled.
        If txtDESCR_AJM220.Text = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao" Then
            btnNaoUtilizarM220.Enabled = True
        End If
    End Sub

    Private Sub dtg_RowEnterM620(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgM620.RowEnter
        Dim objM220M620 As M220M620
        Dim i As Integer, dgw As Integer


        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp.Enabled = True

        Acao = "A"

        'Limpa Telas
        LimpaTelaValores("620")

        If TSPED = "S" Then
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            objM220M620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        objM220M620.COD_CONT = dtgM620.Rows(e.RowIndex).Cells("COD_CONT").Value.ToString
        objM220M620.COD_AJ = dtgM620.Rows(e.RowIndex).Cells("COD_AJ").Value.ToString
        objM220M620.NUM_DOC = dtgM620.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString

        ' As for M220, a failed lookup leaves the fields cleared with Acao set to "A".
        If Not objM220M620.SelectRegistroM620() Then
            Exit Sub
        End If

        ' Code matching works as on the M220 tab: by two-character prefix, keeping the cleared
        ' selection when nothing matches.
        For i = 0 To cmbCodContribuicaoM620.Items.Count - 1
            If Mid(cmbCodContribuicaoM620.Items(i).ToString, 1, 2) = objM220M620.COD_CONT Then
                cmbCodContribuicaoM620.SelectedIndex = i
                Exit For
            End If
        Next

        For dgw = 0 To cmbIND_AJM220.Items.Count - 1
            If Mid(cmbIND_AJM620.Items(dgw).ToString, 1, 1) = objM220M620.IND_AJ Then
                cmbIND_AJM620.SelectedIndex = dgw
                Exit For
            End If
        Next

        For dgw = 0 To cmbCOD_AJM620.Items.Count - 1
            If Mid(cmbCOD_AJM620.Items(dgw).ToString, 1, 2) = objM220M620.COD_AJ Then
                cmbCOD_AJM620.SelectedIndex = dgw
                Exit For
            End If
        Next


        ' Loaded values refill the M620 fields in the same order as on M220.
        txtNUM_DOCM620.Text = objM220M620.NUM_DOC
        txtVL_AJM620.Text = objM220M620.VL_AJ
        dtpDT_REFM620.Text = objM220M620.DT_REF
        txtDESCR_AJM620.Text = objM220M620.DESCR_AJ

        btnExcluirM620.Enabled = True
        TrataCamposChaveM620(True)
        btnNaoUtilizarM620.Enabled = False

        ' Same marker-text rule as M220 for enabling the not-use button on this tab.
        If txtDESCR_AJM620.Text = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao" Then
            btnNaoUtilizarM620.Enabled = True
        End If
    End Sub

End Class
