''' <summary>
''' Keeps one kind of tax-credit record for a chosen monthly period. The caller sets the public
''' settings and connection fields before the form is first shown, because Load and every F120
''' object built here read them. Load fills the code lists and sets the period. The picker's
''' ValueChanged then checks whether the period is open and sets OperacaoProibida. Entering a grid
''' row loads a record into the controls, sets Acao to "A" and locks its key fields. Novo sets Acao
''' to "I" and unlocks them. Save and delete are gated in turn by the historical-database flag, the
''' closed-period flag, Consistencias and a confirmation, and both end by reloading the grid. Bases
''' and tax values are recalculated whenever an amount or rate box loses focus.
''' </summary>
Public Class frmF120
    ''' <summary>
    ''' Used only to fill the nature-code, credit-code and CST combos at load.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the period is not open, and checked by Salvar and
    ''' Excluir.
    ''' </summary>
    Dim OperacaoProibida As Boolean = False
    Dim DataMinima As Date
    ''' <summary>
    ''' When blank, dtpCompetencia_ValueChanged returns at once, so the period status is never
    ''' checked and OperacaoProibida keeps its last value.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    ''' <summary>
    ''' Passed to every F120 and TSPEDCompetencia call, so records and period status are read for
    ''' this value.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' "I" means a new record and "A" means a record loaded from the grid. With any other value
    ''' Salvar writes nothing but still reloads the grid.
    ''' </summary>
    Public Acao As String = ""
    Private CompetenciaInicial As Date
    ''' <summary>
    ''' "S" turns off Novo, Salvar and Excluir and limits the picker to the year in
    ''' MySettingsExercicioEscolhido.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public TSPED As String = "N"
    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""
    Private Sub frmF120_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val of a blank or non-numeric year is 0, which falls through to the current-period
        ' branch.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            ' The strings are built day/month/year, so CDate needs a culture that reads the day
            ' first.
            Me.dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            Me.dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            Me.dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
            CompetenciaInicial = Me.dtpCompetencia.Value
        Else
            CompetenciaInicial = CDate("01/" & Format(Now(), "MM/yyyy"))

            Dim AnoCompetencia As String = ""
            Dim MesCompetencia As String = ""
            Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            ' AnoCompetencia and MesCompetencia are filled through the call and used to build the
            ' first day of that month.
            Competencia.CompetenciaAtual(CaixaEntrada, AnoCompetencia, MesCompetencia)
            CompetenciaInicial = CDate("01/" & MesCompetencia & "/" & AnoCompetencia)
        End If


        ' Assigning a different date raises dtpCompetencia_ValueChanged, which is how the period
        ' status gets checked at startup.
        Me.dtpCompetencia.Value = CompetenciaInicial


        Dim Tabela As New TORROREXFuncoes.Tabelas

        ' Save and delete read fixed-width code prefixes from these combos (2, 1 or 3 characters),
        ' so each item's text must begin with its code.
        Funcoes.CriaTabela_437(Me.cmbNAT_BC_CRED, Nothing, Nothing, False, "")
        Tabela.CriaTabelaIdentificacaoBensGrupo(Me.cmbIDENT_BEM_IMOB, "")
        Tabela.CriaTabelaIndicadorOrigemCredito(Me.cmbIND_ORIG_CRED)
        Tabela.CriaTabelaIndicadorUtilizacaoBensInc(Me.cmbIND_UTIL_BEM_IMOB)

        Funcoes.CriaTabela_436(Me.cmbCodCred, False)
        Funcoes.CriaComboTributacaoPIS(Nothing, Me.cmbCST_PIS, Nothing, "C")
        Funcoes.CriaComboTributacaoCOFINS(Nothing, Me.cmbCST_COFINS, Nothing, "C")

        ' The editing group stays disabled until Novo or a grid row enables it.
        Me.gp.Enabled = False
        ' Never enabled anywhere in the form; its text only comes from a loaded record.
        Me.txtCOD_CCUS.Enabled = False

    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Novo does not check OperacaoProibida; a closed period is refused only when saving.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Acao = "I"
        Me.gp.Enabled = True
        LimpaTela("F120")
        Me.cmbNAT_BC_CRED.Focus()
        Call TrataCamposChave(False)

    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        ' The checks run in this order, so the closed-period message appears before any validation
        ' message.
        If Me.OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("F120") Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If


        Dim LRegistroF120 As New F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Recomputes VL_PIS and VL_COFINS from the current bases and rates, so the stored tax
        ' always matches base times rate even if a rate box never lost focus.
        Call txtALIQ_PIS_LostFocus(sender, e)
        Call txtALIQ_COFINS_LostFocus(sender, e)


        With LRegistroF120
            .REG = "F120"
            ' Zero-padded month, for example month 3 gives "03"; the year goes in as a number.
            .MES = Format(Me.dtpCompetencia.Value.Month, "00")
            .ANO = Me.dtpCompetencia.Value.Year
            ' Only the leading code of each combo entry is stored, for example the first two
            ' characters of the nature text.
            .NAT_BC_CRED = Mid(Me.cmbNAT_BC_CRED.Text, 1, 2)
            .IDENT_BEM_IMOB = Mid(Me.cmbIDENT_BEM_IMOB.Text, 1, 2)
            .IND_ORIG_CRED = Mid(Me.cmbIND_ORIG_CRED.Text, 1, 1)
            .IND_UTIL_BEM_IMOB = Mid(Me.cmbIND_UTIL_BEM_IMOB.Text, 1, 1)

            ' Amounts are copied as the text in the boxes, already formatted by the LostFocus
            ' handlers.
            .VL_OPER_DEP = Me.txtVL_OPER_DEP.Text.Trim()
            .PARC_OPER_NAO_BC_CRED = Me.txtPARC_OPER_NAO_BC_CRED.Text.Trim()

            .CST_PIS = Mid(Me.cmbCST_PIS.Text, 1, 2)
            .VL_BC_PIS = Me.txtVL_BC_PIS.Text.Trim()
            .ALIQ_PIS = Me.txtALIQ_PIS.Text.Trim()
            .VL_PIS = Me.txtVL_PIS.Text.Trim()

            .CST_COFINS = Mid(Me.cmbCST_COFINS.Text, 1, 2)
            .VL_BC_COFINS = Me.txtVL_BC_COFINS.Text.Trim()
            .ALIQ_COFINS = Me.txtALIQ_COFINS.Text.Trim()
            .VL_COFINS = Me.txtVL_COFINS.Text.Trim()

            .COD_CTA = Me.cmbCOD_CTA.Text.ToString().Trim
            .COD_CCUS = Me.txtCOD_CCUS.Text.Trim()
            .DESC_BEM_IMOB = Me.cmbDESC_BEM_IMOB.Text.ToString().Trim
            .CodCred = Mid(Me.cmbCodCred.Text, 1, 3)


            ' A failed write shows a message, but the grid is still reloaded and the group locked
            ' below.
            If Acao = "I" Then
                If Not .IncluirRegistroF120() Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            ElseIf Acao = "A" Then
                If Not .AlterarRegistroF120() Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
        End With

        ' Refresh clears the controls and reloads the period's records; the key fields are then
        ' locked again until Novo or a row is entered.
        Call btnRefresh_Click(sender, e)
        Me.gp.Enabled = False
        Call TrataCamposChave(True)


    End Sub
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        If Me.OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Delete also runs the coherence checks, so a record whose current combo values fail them
        ' cannot be deleted.
        If Not Consistencias("F120") Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim LRegistroF120 As New F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The delete is keyed on month, year, NAT_BC_CRED, the two CSTs, IDENT_BEM_IMOB, and the
        ' account and rates of the record loaded, which the screen keeps locked.
        With LRegistroF120
            .MES = Format(Me.dtpCompetencia.Value.Month, "00")
            .ANO = Me.dtpCompetencia.Value.Year
            .NAT_BC_CRED = Mid(Me.cmbNAT_BC_CRED.Text, 1, 2)
            .CST_PIS = Mid(Me.cmbCST_PIS.Text, 1, 2)
            .CST_COFINS = Mid(Me.cmbCST_COFINS.Text, 1, 2)
            .IDENT_BEM_IMOB = Mid(Me.cmbIDENT_BEM_IMOB.Text, 1, 2)
            .COD_CTA = Me.cmbCOD_CTA.Text.ToString().Trim
            .ALIQ_PIS = Me.txtALIQ_PIS.Text.Trim()
            .ALIQ_COFINS = Me.txtALIQ_COFINS.Text.Trim()

            If Not .ExcluirRegistroF120() Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End With

        ' The group stays enabled, but LimpaTela inside refresh has cleared the controls and
        ' disabled Excluir.
        Call btnRefresh_Click(sender, e)

    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clearing first means a failed or empty load leaves a blank form.
        LimpaTela("F120")

        Dim LRegistroF120 As New F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        LRegistroF120.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        LRegistroF120.ANO = Me.dtpCompetencia.Value.Year

        ' The grid is filled only from the picker's month and year.
        Call LRegistroF120.PopulaGridF120(Me.dtg)

        ' Column headers are set by name, so formatting is applied only when at least one row came
        ' back.
        If Me.dtg.RowCount > 0 Then
            Call FormataDataGridView(Me.dtg)
        End If

    End Sub
    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        ' Header cells report row index -1 and carry no record.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Me.gp.Enabled = True
        Acao = "A"
        ' Clearing sets every combo to -1, so each selection below raises that combo's change
        ' event.
        LimpaTela("F120")
        Dim LRegistroF120 As New F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        With LRegistroF120
            .MES = Format(Me.dtpCompetencia.Value.Month, "00")
            .ANO = Me.dtpCompetencia.Value.Year
            ' The grid cells give the keys for SelectRegistroF120, which fills the remaining
            ' properties.
            .CST_PIS = Me.dtg.Rows(e.RowIndex).Cells("CST_PIS").Value.ToString()
            .CST_COFINS = Me.dtg.Rows(e.RowIndex).Cells("CST_COFINS").Value.ToString()
            .NAT_BC_CRED = Me.dtg.Rows(e.RowIndex).Cells("NAT_BC_CRED").Value.ToString()
            .IDENT_BEM_IMOB = Me.dtg.Rows(e.RowIndex).Cells("IDENT_BEM_IMOB").Value.ToString()
            .COD_CTA = Me.dtg.Rows(e.RowIndex).Cells("COD_CTA").Value.ToString()
            .ALIQ_PIS = Me.dtg.Rows(e.RowIndex).Cells("ALIQ_PIS").Value.ToString()
            .ALIQ_COFINS = Me.dtg.Rows(e.RowIndex).Cells("ALIQ_COFINS").Value.ToString()
            ' On failure the form is left cleared with Acao "A" and the group enabled.
            If Not .SelectRegistroF120() Then
                Exit Sub
            End If


            ' Each loop matches on the same code prefix used when saving; with no match the combo
            ' stays at -1.
            For i As Integer = 0 To Me.cmbNAT_BC_CRED.Items.Count - 1
                If Mid(Me.cmbNAT_BC_CRED.Items(i).ToString, 1, 2) = .NAT_BC_CRED Then
                    Me.cmbNAT_BC_CRED.SelectedIndex = i
                    Exit For
                End If
            Next
            For i As Integer = 0 To Me.cmbIDENT_BEM_IMOB.Items.Count - 1
                If Mid(Me.cmbIDENT_BEM_IMOB.Items(i).ToString, 1, 2) = .IDENT_BEM_IMOB Then
                    Me.cmbIDENT_BEM_IMOB.SelectedIndex = i
                    Exit For
                End If
            Next
            For i As Integer = 0 To Me.cmbIND_ORIG_CRED.Items.Count - 1
                If Mid(Me.cmbIND_ORIG_CRED.Items(i).ToString, 1, 1) = .IND_ORIG_CRED Then
                    Me.cmbIND_ORIG_CRED.SelectedIndex = i
                    Exit For
                End If
            Next

            For i As Integer = 0 To Me.cmbIND_UTIL_BEM_IMOB.Items.Count - 1
                If Mid(Me.cmbIND_UTIL_BEM_IMOB.Items(i).ToString, 1, 1) = .IND_UTIL_BEM_IMOB Then
                    Me.cmbIND_UTIL_BEM_IMOB.SelectedIndex = i
                    Exit For
                End If
            Next

            ' CST items are matched through their getValue rather than text. Selecting the PIS CST
            ' mirrors its index into the COFINS combo, and the next loop then sets the stored
            ' COFINS CST.
            For i As Integer = 0 To Me.cmbCST_PIS.Items.Count - 1
                If Me.cmbCST_PIS.Items(i).getValue.ToString = .CST_PIS Then
                    Me.cmbCST_PIS.SelectedIndex = i
                    Exit For
                End If
            Next
            For i As Integer = 0 To Me.cmbCST_COFINS.Items.Count - 1
                If Me.cmbCST_COFINS.Items(i).getValue.ToString = .CST_COFINS Then
                    Me.cmbCST_COFINS.SelectedIndex = i
                    Exit For
                End If
            Next

            For i As Integer = 0 To Me.cmbCodCred.Items.Count - 1
                If Mid(Me.cmbCodCred.Items(i).ToString, 1, 3) = .CodCred Then
                    Me.cmbCodCred.SelectedIndex = i
                    Exit For
                End If
            Next


            ' Set directly, without the LostFocus recalculation, so the saved values show
            ' unchanged.
            Me.txtVL_OPER_DEP.Text = .VL_OPER_DEP
            Me.txtPARC_OPER_NAO_BC_CRED.Text = .PARC_OPER_NAO_BC_CRED
            Me.txtVL_BC_PIS.Text = .VL_BC_PIS
            Me.txtALIQ_PIS.Text = .ALIQ_PIS
            Me.txtVL_PIS.Text = .VL_PIS
            Me.txtVL_BC_COFINS.Text = .VL_BC_COFINS
            Me.txtALIQ_COFINS.Text = .ALIQ_COFINS
            Me.txtVL_COFINS.Text = .VL_COFINS

            ' Rebuilds the account list for the loaded nature code before the stored account is
            ' looked up in it.
            Call cmbNAT_BC_CRED_SelectedIndexChanged(Me.cmbNAT_BC_CRED, e)

            For i As Integer = 0 To Me.cmbCOD_CTA.Items.Count - 1
                If Me.cmbCOD_CTA.Items(i).ToString = .COD_CTA Then
                    Me.cmbCOD_CTA.SelectedIndex = i
                    Exit For
                End If
            Next

            ' An account missing from the rebuilt list replaces the list as its only entry, so the
            ' locked key still holds the stored account for delete.
            If .COD_CTA = "" Then
                Me.cmbCOD_CTA.Text = ""
            ElseIf Me.cmbCOD_CTA.SelectedIndex = -1 Then
                Me.cmbCOD_CTA.Items.Clear()
                Me.cmbCOD_CTA.Items.Add(.COD_CTA)
                Me.cmbCOD_CTA.SelectedIndex = 0
            End If
            ' Reloads the descriptions for that account and clears the description text, which is
            ' why the stored description is set after this call.
            Call cmbCOD_CTA_Leave(Me.cmbCOD_CTA, e)

            Me.txtCOD_CCUS.Text = .COD_CCUS
            Me.cmbDESC_BEM_IMOB.Text = .DESC_BEM_IMOB


            ' Excluir is enabled only here; LimpaTela disables it.
            Me.btnExcluir.Enabled = True

            ' Locks exactly the fields used to find the record in delete and select, so they
            ' cannot drift from the loaded row.
            Call TrataCamposChave(True)


        End With

    End Sub
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)


        With dgv
            ' Columns are addressed by name, so the grid data must contain columns with these
            ' names.
            .Columns("NAT_BC_CRED").HeaderText = "Base Cálculo"
            .Columns("CST_PIS").HeaderText = "Op. PIS"
            .Columns("CST_COFINS").HeaderText = "Op. COFINS"
            .Columns("VL_OPER_DEP").HeaderText = "Valor do Encargo"
            .Columns("PARC_OPER_NAO_BC_CRED").HeaderText = "Parcela"
            .Columns("COD_CTA").HeaderText = "Conta Contábil"
            .Columns("ALIQ_PIS").HeaderText = "Aliq. PIS"
            .Columns("ALIQ_COFINS").HeaderText = "Aliq. COFINS"

        End With

        ' Every column but the last is sized to its displayed cells; the last fills the remaining
        ' width.
        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False


        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        Dim cellstyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        cellstyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = cellstyle

        dgv.MultiSelect = False
        ' The grid is read-only with single full-row selection; editing happens only in the group
        ' box.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False


    End Sub
    Private Sub FormataValores_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVL_OPER_DEP.LostFocus, txtVL_PIS.LostFocus, txtVL_BC_PIS.LostFocus, txtVL_COFINS.LostFocus, _
                                                                                       txtVL_BC_COFINS.LostFocus, _
                                                                                       txtPARC_OPER_NAO_BC_CRED.LostFocus, _
                                                                                       txtALIQ_PIS.LostFocus, txtALIQ_COFINS.LostFocus
        ' Rates get four decimals and amounts two. The comma is swapped for a dot because Val
        ' reads only a dot as the decimal point, for example "1,65" reads as 1.65.
        If sender.name = "txtALIQ_PIS" Or sender.name = "txtALIQ_COFINS" Then
            sender.Text = Format(Val(sender.Text.Replace(",", ".")), "#####0.0000")
        Else
            sender.Text = Format(Val(sender.Text.Replace(",", ".")), "###########0.00")
        End If

        ' Both bases are the operation value minus the excluded portion, for example 1000 - 200 =
        ' 800.00. Any manual edit of a base box is overwritten whenever one of these boxes loses
        ' focus.
        Me.txtVL_BC_PIS.Text = Format(Val(Me.txtVL_OPER_DEP.Text.Replace(",", ".")) - Val(Me.txtPARC_OPER_NAO_BC_CRED.Text.Replace(",", ".")), "###########0.00")
        Me.txtVL_BC_COFINS.Text = Me.txtVL_BC_PIS.Text

        ' With base 800 and the default rates, PIS is 800 * 1.65 / 100 = 13.20 and COFINS is 800 *
        ' 7.6 / 100 = 60.80.
        Call txtALIQ_PIS_LostFocus(sender, e)
        Call txtALIQ_COFINS_LostFocus(sender, e)

    End Sub
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        ' Returns False unless every check passes; the first failing check shows its message and
        ' stops.
        Consistencias = False
        Dim ValidacaoRetorno As String = ""

        Dim tipo As String = "C"
        Dim tabelas As New TORROREXFuncoes.Tabelas
        ' A non-blank return is an error message from ValidacaoCoerenciaPIS, which receives the
        ' CST, rate, nature code and credit code.
        ValidacaoRetorno = tabelas.ValidacaoCoerenciaPIS(tipo, Mid(cmbCST_PIS.Text, 1, 2), txtALIQ_PIS.Text, "", "", Mid(Me.cmbNAT_BC_CRED.Text, 1, 2), Mid(Me.cmbCodCred.Text, 1, 3))

        If ValidacaoRetorno.Trim().Length <> 0 Then
            MsgBox(ValidacaoRetorno, MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ValidacaoRetorno = tabelas.ValidacaoCoerenciaCOFINS(tipo, Mid(cmbCST_COFINS.Text, 1, 2), txtALIQ_COFINS.Text, "", "", Mid(Me.cmbNAT_BC_CRED.Text, 1, 2), Mid(Me.cmbCodCred.Text, 1, 3))
        If ValidacaoRetorno.Trim().Length <> 0 Then
            MsgBox(ValidacaoRetorno, MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' A portion larger than the operation value gives a negative base, for example 1000 - 1200
        ' = -200, which is refused here.
        If Val(Me.txtVL_BC_PIS.Text.Trim().Replace(",", ".")) < 0 Or Val(Me.txtVL_BC_COFINS.Text.Trim().Replace(",", ".")) < 0 Then
            MsgBox("Base de Cálculo do PIS/COFINS não pode ser Negativo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' An origin indicator of "1" only allows credit codes 108, 208 or 308.
        If Mid(Me.cmbIND_ORIG_CRED.Text.ToString, 1, 1) = "1" Then
            If Not (Mid(Me.cmbCodCred.Text.ToString.Trim(), 1, 3) = "108" Or Mid(Me.cmbCodCred.Text.ToString.Trim(), 1, 3) = "208" Or Mid(Me.cmbCodCred.Text.ToString.Trim(), 1, 3) = "308") Then
                MsgBox("O código de crédito selecionada é divergente do Indicado de Origem do Bem! Impossível salvar o registro!!", MsgBoxStyle.Information, "MENSAGEM DE ERRO")
                Exit Function
            End If
        End If

        Return True
    End Function
    Private Sub LimpaTela(ByVal Tabela As String)

        Me.cmbNAT_BC_CRED.SelectedIndex = -1
        Me.cmbIDENT_BEM_IMOB.SelectedIndex = -1
        Me.cmbIND_ORIG_CRED.SelectedIndex = -1
        Me.cmbIND_UTIL_BEM_IMOB.SelectedIndex = -1
        Me.cmbCST_PIS.SelectedIndex = -1
        Me.cmbCST_COFINS.SelectedIndex = -1
        Me.cmbCodCred.SelectedIndex = -1

        Me.txtVL_OPER_DEP.Text = ""
        Me.txtPARC_OPER_NAO_BC_CRED.Text = ""
        Me.txtVL_BC_PIS.Text = ""
        ' New records start with these default rates, which are written with a comma and parsed by
        ' the handlers after the comma is swapped.
        Me.txtALIQ_PIS.Text = "1,65"
        Me.txtVL_PIS.Text = ""
        Me.txtVL_BC_COFINS.Text = ""
        Me.txtALIQ_COFINS.Text = "7,60"
        Me.txtVL_COFINS.Text = ""

        Me.cmbCOD_CTA.SelectedIndex = -1
        Me.txtCOD_CCUS.Text = ""
        Me.cmbDESC_BEM_IMOB.SelectedIndex = -1

        Me.btnExcluir.Enabled = False

    End Sub
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)

        ' Everything is enabled first so that False unlocks the key fields and True locks them.
        Me.cmbNAT_BC_CRED.Enabled = True
        Me.cmbCST_PIS.Enabled = True
        Me.cmbCST_COFINS.Enabled = True
        Me.cmbCOD_CTA.Enabled = True
        Me.txtALIQ_PIS.Enabled = True
        Me.txtALIQ_COFINS.Enabled = True
        If Desabilita Then
            Me.cmbNAT_BC_CRED.Enabled = False
            Me.cmbCST_PIS.Enabled = False
            Me.cmbCST_COFINS.Enabled = False
            Me.cmbCOD_CTA.Enabled = False
            Me.txtALIQ_PIS.Enabled = False
            Me.txtALIQ_COFINS.Enabled = False
        End If

    End Sub
    Private Sub txtALIQ_PIS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtALIQ_PIS.LostFocus
        ' Also called directly from Salvar and FormataValores_LostFocus; a blank box reads as 0
        ' through Val.
        Me.txtVL_PIS.Text = Format(Val(Me.txtVL_BC_PIS.Text.Trim().Replace(",", ".")) * Val(Me.txtALIQ_PIS.Text.Trim().Replace(",", ".")) / 100, "###########0.00")
    End Sub
    Private Sub txtALIQ_COFINS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtALIQ_COFINS.LostFocus
        Me.txtVL_COFINS.Text = Format(Val(Me.txtVL_BC_COFINS.Text.Trim().Replace(",", ".")) * Val(Me.txtALIQ_COFINS.Text.Trim().Replace(",", ".")) / 100, "###########0.00")
    End Sub
    Private Sub cmbCST_PIS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCST_PIS.SelectedIndexChanged
        ' Mirrors by position, so it relies on the two CST lists being built in the same order.
        If Me.cmbCST_PIS.SelectedIndex <> -1 And Me.cmbCST_COFINS.Items.Count <> 0 Then
            Me.cmbCST_COFINS.SelectedIndex = Me.cmbCST_PIS.SelectedIndex
        End If

    End Sub
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        ' Month and year are padded to two and four digits for the status lookup.
        Dim AnoCompetencia As String = Format(Me.dtpCompetencia.Value.Year, "0000")
        Dim MesCompetencia As String = Format(Me.dtpCompetencia.Value.Month, "00")

        ' Reset on each change so that moving to an open period clears the block.
        Me.OperacaoProibida = False
        Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)

        Dim PStatusCorrente As String = ""
        Dim PStatusCorrenteFederal As String = ""
        Dim PMensagem1 As String = ""

        Dim PMensagem2 As String = ""

        ' A record loaded for the previous month is dropped and the grid is reloaded for the new
        ' month.
        If Acao = "A" Then
            Call btnRefresh_Click(sender, e)
            Me.gp.Enabled = False
            Acao = ""
        End If

        Call Competencia.RetornarStatusCompetencia(CaixaEntrada, AnoCompetencia, MesCompetencia, PStatusCorrente, PStatusCorrenteFederal, PMensagem1, PMensagem2)
        ' Any status other than "A", including an empty one, marks the period as closed.
        If Not PStatusCorrente = "A" Then
            Me.OperacaoProibida = True

            MsgBox("Competência " & Me.dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub
    Private Sub cmbNAT_BC_CRED_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNAT_BC_CRED.SelectedIndexChanged
        ' Any exception here is shown to the user, leaving the lists as far as they were filled.
        Try
            Me.cmbCOD_CTA.Text = ""
            Me.cmbCOD_CTA.Items.Clear()

            Me.cmbDESC_BEM_IMOB.Text = ""
            Me.cmbDESC_BEM_IMOB.Items.Clear()


            ' With no nature selected, both dependent lists are simply left empty.
            If Mid(Me.cmbNAT_BC_CRED.Text, 1, 2) = "" Then
                Exit Sub
            End If

            Dim LF120 As New TorreNo.F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

            ' When at least two accounts come back, the entry at index 1 is chosen and index 0 is
            ' skipped.
            Call LF120.BuscaUltimaCOD_CTA(Mid(Me.cmbNAT_BC_CRED.Text, 1, 2), Me.cmbCOD_CTA, "0")
            If cmbCOD_CTA.Items.Count >= 2 Then
                Me.cmbCOD_CTA.SelectedIndex = 1
            End If
            ' The description list depends on the account, so it is rebuilt right after the
            ' account changes.
            Call cmbCOD_CTA_Leave(Me.cmbCOD_CTA, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub
    Private Sub cmbCOD_CTA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCOD_CTA.Leave
        Try
            Me.cmbDESC_BEM_IMOB.Text = ""
            Me.cmbDESC_BEM_IMOB.Items.Clear()

            Dim LF120 As New TorreNo.F120(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

            ' The descriptions are looked up by the account text and the picker's month and year,
            ' and the one at index 1 is chosen when at least two come back.
            LF120.BuscaUltimaCOD_CTADescricao(Me.cmbCOD_CTA.Text, Me.cmbDESC_BEM_IMOB, Me.dtpCompetencia.Value.Month, Me.dtpCompetencia.Value.Year)
            If Me.cmbDESC_BEM_IMOB.Items.Count >= 2 Then
                Me.cmbDESC_BEM_IMOB.SelectedIndex = 1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub
End Class
