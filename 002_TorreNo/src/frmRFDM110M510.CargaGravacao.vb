' Loads and saves the PIS (M110) and COFINS (M510) credit adjustment records for one period. On
' load it fills the code and rate combos, preselects the credit code matching the form state
' COD_CRED and the rates AliqPIS and AliqCOFINS, then refreshes the adjustment and detail grids.
' The New handler sets Acao to "I" and unlocks the input group and key fields. The save handlers
' validate, ask for confirmation and copy the leading codes of the combo texts into a new M110M510
' object. They then insert or update according to Acao, refresh the grid and lock the key fields
' again.
Partial Public Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All combos are filled first, because the selection loops below search the items of
    ''' cmbCOD_CREDPIS, cmbCOD_CREDCOFINS and the rate combos.
    ''' </summary>
    Private Sub frmM100_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmbCSTPis.Items.Clear()
        cmbCSTCOFINS.Items.Clear()
        Funcoes.CriaTabela_436(cmbCOD_CREDPIS, False)
        Funcoes.CriaTabela_436(cmbCOD_CREDCOFINS, False)
        Funcoes.CriaTabela_437(cmbNatBCCred, Nothing, Nothing, False, "")
        Funcoes.CriaComboTributacaoPIS(Nothing, cmbCSTPis, Nothing, "C")
        Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCSTCOFINS, Nothing, "C")
        Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbM115CST_PIS, Nothing, "C")
        Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbM515CST_COFINS, Nothing, "C")
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer

        'Gerando Tabela Padrão de Contribuições e Retenções
        Dim M110M510 As New M110M510(Format(Competencia.Year, "0000"),
                                     Format(Competencia.Month, "00"),
                                     CaixaEntradaMatriz,
                                     CaixaEntrada)

        ' The period passes as zero-padded strings, month first here, while the constructor takes
        ' year first; for month 3 the month argument is "03".
        M110M510.TrazCodContribuicaoUteisPIS(Format(Competencia.Month, "00"),
                                            Format(Competencia.Year, "0000"),
                                            cmbCOD_CREDPIS,
                                            cmbAliqPIS,
                                            dgvM105,
                                            "D")

        ' Finds the first item whose first three characters equal COD_CRED. The handler is then
        ' called explicitly before the stored PIS rate is matched against cmbAliqPIS.
        For I = 0 To cmbCOD_CREDPIS.Items.Count - 1
            If Mid(cmbCOD_CREDPIS.Items.Item(I), 1, 3) = COD_CRED Then
                cmbCOD_CREDPIS.SelectedIndex = I
                cmbCOD_CRED_SelectedIndexChanged(sender, e)
                If AliqPIS.Trim.Length <> 0 Then
                    For J = 0 To cmbAliqPIS.Items.Count - 1
                        ' Commas become dots because Val reads only a dot as the decimal
                        ' separator: "1,65" gives Val("1.65") = 1.65, while Val("1,65") would stop
                        ' at 1. The inner loop does not exit, so the last matching rate is the one
                        ' selected.
                        If Val(cmbAliqPIS.Items.Item(J).ToString.Replace(",", ".")) = Val(AliqPIS.Replace(",", ".")) Then cmbAliqPIS.SelectedIndex = J
                    Next
                End If
                ' Stops at the first matching credit code; if none matches, no selection is made
                ' and the rate stays unselected.
                Exit For
            End If
        Next
        ' The string is day first, and CDate parses it with the current culture, so the picker
        ' lands on the first day of the period only where day-first dates apply.
        dtpDT_REFM110.Value = CDate("01/" & Mes & "/" & Ano)




        'Tabela de Cod da Tabela 4.3.5 = CodCred 

        Dim PisCofins As New PisCofins(TSPED)
        PisCofins.CriaTabela_CodCred(cmbCodCredM110, True)
        cmbIndCredOriM110.Items.Clear()
        ' Each option starts with its code digit, which the save reads back with Mid(…, 1, 1).
        cmbIndCredOriM110.Items.Add("0-Operações próprias")
        cmbIndCredOriM110.Items.Add("1-Evento de incorporação, cisão ou fusão")


        cmbCOD_AJM110.Items.Clear()
        ' The two-digit prefix of each option is what the save stores, read with Substring(0, 2).
        cmbCOD_AJM110.Items.Add("01-Ajuste Oriundo de Ação Judicial")
        cmbCOD_AJM110.Items.Add("02-Ajuste Oriundo de Processo Administrativo")
        cmbCOD_AJM110.Items.Add("03-Ajuste Oriundo da Legislação Tributária")
        cmbCOD_AJM110.Items.Add("04-Ajuste Oriundo Especificamente do RTT")
        cmbCOD_AJM110.Items.Add("05-Ajuste Oriundo de Outras Situações")
        cmbCOD_AJM110.Items.Add("06-Estorno")
        cmbCOD_AJM110.Items.Add("07-Ajuste Oriundo da Legislação Tributária – Adoção do Regime de Caixa – CPRB")
        cmbCOD_AJM110.Items.Add("08-Ajuste Oriundo da Legislação Tributária – Diferimento de Valores a Recolher no Período – CPRB")
        cmbCOD_AJM110.Items.Add("09-Ajuste Oriundo da Legislação Tributária – Adição de Valores Diferidos em Período(s) Anterior(es) – CPRB")

        cmbIND_AJM110.Items.Clear()
        cmbIND_AJM110.Items.Add("0-Ajuste de redução")
        cmbIND_AJM110.Items.Add("1-Ajuste de acréscimo")

        ' Shows the M110 toolbar, clears the M110 fields and loads the existing M110 adjustments
        ' into the grid.
        tsM110.Visible = True
        LimpaTelaValores("110")
        btnRefreshAjusteM110_Click(sender, e)
        M110M510.TrazCodContribuicaoUteisCOFINS(Format(Competencia.Month, "00"),
                                            Format(Competencia.Year, "0000"),
                                                cmbCOD_CREDCOFINS,
                                            cmbAliqCOFINS,
                                            dgvM505,
                                            "D")

        ' Same selection as the PIS block, matched against the COFINS combos. It reuses the same
        ' SelectedIndexChanged handler and the stored COFINS rate.
        For K = 0 To cmbCOD_CREDCOFINS.Items.Count - 1
            If Mid(cmbCOD_CREDCOFINS.Items.Item(K), 1, 3) = COD_CRED Then
                cmbCOD_CREDCOFINS.SelectedIndex = K
                cmbCOD_CRED_SelectedIndexChanged(sender, e)
                If AliqCOFINS.Trim.Length <> 0 Then
                    For L = 0 To cmbAliqCOFINS.Items.Count - 1
                        If Val(cmbAliqCOFINS.Items.Item(L).ToString.Replace(",", ".")) = Val(AliqCOFINS.Replace(",", ".")) Then cmbAliqCOFINS.SelectedIndex = L
                    Next
                End If
                Exit For
            End If
        Next
        dtpDT_REFM510.Value = CDate("01/" & Mes & "/" & Ano)

        'Tabela de Cod da Tabela 4.3.5 = CodCred 


        PisCofins.CriaTabela_CodCred(cmbCodCredM510, True)
        cmbIndCredOriM510.Items.Clear()
        cmbIndCredOriM510.Items.Add("0-Operações próprias")
        cmbIndCredOriM510.Items.Add("1-Evento de incorporação, cisão ou fusão")

        cmbCOD_AJM510.Items.Clear()
        cmbCOD_AJM510.Items.Add("01-Ajuste Oriundo de Ação Judicial")
        cmbCOD_AJM510.Items.Add("02-Ajuste Oriundo de Processo Administrativo")
        cmbCOD_AJM510.Items.Add("03-Ajuste Oriundo da Legislação Tributária")
        cmbCOD_AJM510.Items.Add("04-Ajuste Oriundo Especificamente do RTT")
        cmbCOD_AJM510.Items.Add("05-Ajuste Oriundo de Outras Situações")
        cmbCOD_AJM510.Items.Add("06-Estorno")
        cmbCOD_AJM510.Items.Add("07-Ajuste Oriundo da Legislação Tributária – Adoção do Regime de Caixa – CPRB")
        cmbCOD_AJM510.Items.Add("08-Ajuste Oriundo da Legislação Tributária – Diferimento de Valores a Recolher no Período – CPRB")
        cmbCOD_AJM510.Items.Add("09-Ajuste Oriundo da Legislação Tributária – Adição de Valores Diferidos em Período(s) Anterior(es) – CPRB")

        cmbIND_AJM510.Items.Clear()
        cmbIND_AJM510.Items.Add("0-Ajuste de redução")
        cmbIND_AJM510.Items.Add("1-Ajuste de acréscimo")

        tsM510.Visible = True
        tsM105.Visible = True
        tsM505.Visible = True
        ' The M105/M505 toolbar buttons are disabled on load, so those grids can be viewed here
        ' but not edited.
        btnExcluirM105.Enabled = False
        BtnExcluirM505.Enabled = False
        btnNovoM105.Enabled = False
        btnNovoM505.Enabled = False
        btnSalvarM105.Enabled = False
        btnSalvarM505.Enabled = False
        btnRefreshM105.Enabled = False
        btnrefreshM505.Enabled = False

        LimpaTelaValores("510")
        ' Refreshes run in this order: M510 adjustments, M115 details, M510 adjustments again,
        ' then M515 details.
        btnRefreshAjusteM510_Click(sender, e)
        btnM115Refresh_Click(sender, e)
        btnRefreshAjusteM510_Click(sender, e)
        btnM515Refresh_Click(sender, e)
        ' Starts false on load and turns true only after a successful insert or update.
        HouveRegSalvo = False
        MsgBox("Atenção! Os Campos Desabilitados fazem parte da Chave e não podem ser alterados! Se estiver incorreto, exclua o registro e inclua novamente!", MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Shared by both New buttons, which are told apart by the late-bound sender.name. Acao "I"
    ''' makes the next save insert, and the key fields are unlocked for entry.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoM110.Click, btnNovoM510.Click

        Acao = "I"
        gp.Enabled = True
        If sender.name = "btnNovoM110" Then
            LimpaTelaValores("110")
            cmbIND_AJM110.Focus()
            TrataCamposChaveM110(False)
        Else
            LimpaTelaValores("510")
            cmbIND_AJM510.Focus()
            TrataCamposChaveM510(False)
        End If

    End Sub

    Private Sub btnSalvarM110_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarM110.Click
        ' A period that is not open blocks saving before any validation or prompt.
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Validation runs before the confirmation; a failed check or a No answer leaves the screen
        ' and Acao unchanged.
        If Not ConsistenciasM110() Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' Built from Ano and Mes as they stand, unlike the formatted Competencia values used on
        ' load.
        Dim M110M510 As New M110M510(Ano,
                                     Mes,
                                     CaixaEntradaMatriz,
                                     CaixaEntrada)


        ' Only the leading codes are stored: "101-…" gives "101". COD_AJ needs at least two
        ' characters after trimming, or Substring throws.
        M110M510.COD_CRED = Mid(cmbCodCredM110.Text, 1, 3)
        M110M510.IND_CRED_ORI = Mid(cmbIndCredOriM110.Text, 1, 1)
        M110M510.COD_AJ = cmbCOD_AJM110.Text.Trim.Substring(0, 2)
        M110M510.NUM_DOC = txtNUM_DOCM110.Text.Trim
        M110M510.IND_AJ = Mid(cmbIND_AJM110.Text, 1, 1)
        M110M510.VL_AJ = txtVL_AJM110.Text.Trim
        M110M510.DT_REF = dtpDT_REFM110.Text
        M110M510.ALIQ_PIS = txtAliquotaM110.Text
        M110M510.DESCR_AJ = txtDESCR_AJ_M110.Text

        ' Acao "I" inserts and "A" updates. Any other value saves nothing but still refreshes and
        ' relocks below, and HouveRegSalvo changes only on success.
        If Acao = "I" Then
            If Not M110M510.IncluirRegistroM110() Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

            Else
                HouveRegSalvo = True

            End If
        ElseIf Acao = "A" Then
            If Not M110M510.AlterarRegistroM110() Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If
        End If
        ' Runs whether or not the save succeeded, so the grid always shows the stored state.
        btnRefreshAjusteM110_Click(sender, e)

        MsgBox("Os Registros de Detalhamento M115 e M515 Devem ser informados! ", MsgBoxStyle.Information, "MENSAGEM")
        ' Disables the input group and relocks the key fields, so a new save needs New or a fresh
        ' edit first.
        gp.Enabled = False
        TrataCamposChaveM110(True)
    End Sub

    ''' <summary>
    ''' Mirrors the M110 save for the COFINS adjustment, taking its values from the M510 controls.
    ''' </summary>
    Private Sub btnSalvarM510_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarM510.Click

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Not ConsistenciasM510() Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim M110M510 As New M110M510(Ano,
                                     Mes,
                                     CaixaEntradaMatriz,
                                     CaixaEntrada)

        M110M510.COD_CRED = Mid(cmbCodCredM510.Text, 1, 3)
        M110M510.IND_CRED_ORI = Mid(cmbIndCredOriM510.Text, 1, 1)
        M110M510.COD_AJ = cmbCOD_AJM510.Text.Trim.Substring(0, 2)
        M110M510.NUM_DOC = txtNUM_DOCM510.Text.Trim
        M110M510.IND_AJ = Mid(cmbIND_AJM510.Text, 1, 1)
        M110M510.VL_AJ = txtVL_AJM510.Text.Trim
        M110M510.DT_REF = dtpDT_REFM510.Text
        ' Only the COFINS rate is set here, whereas the M110 save sets ALIQ_PIS.
        M110M510.ALIQ_COFINS = txtAliquotaM510.Text
        M110M510.DESCR_AJ = txtDESCR_AJ_M510.Text

        If Acao = "I" Then
            If Not M110M510.IncluirRegistroM510() Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

            Else
                HouveRegSalvo = True

            End If
        ElseIf Acao = "A" Then
            If Not M110M510.AlterarRegistroM510() Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If
        End If
        ' Here the reminder comes before the grid refresh, the opposite of the M110 save.
        MsgBox("Os Registros de Detalhamento M115 e M515 Devem ser informados! ", MsgBoxStyle.Information, "MENSAGEM")
        btnRefreshAjusteM510_Click(sender, e)
        gp.Enabled = False
        TrataCamposChaveM510(True)
    End Sub
End Class
