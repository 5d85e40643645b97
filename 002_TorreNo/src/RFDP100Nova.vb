' Windows Forms screen that loads, recalculates, deletes and prints the P100/P200 figures of one
' month/year, per activity code, through P100_Nova. Changing the date picker asks TSPEDCompetencia
' whether the period is open and sets OperacaoProibida, which the calculate and delete buttons
' check first. Choosing an activity clears the fields and runs btnRefresh_Click, which fills the
' text boxes and keeps three amounts in private fields for the print report. Calculating runs
' CalculaP100 and then CalculaP200, and records the outcome through TSPEDMalote under "BLCP".
Imports TORROREXFuncoes
Imports System.Windows.Forms
Imports System.Math


Public Class RFDP100Nova
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set in txtCompetencia_ValueChanged when the period status is not "A"; btnCalcular_Click and
    ''' btnExcluir_Click refuse to run while it is True.
    ''' </summary>
    Private OperacaoProibida As Boolean = False

    ''' <summary>
    ''' The caller sets these public fields before showing the form. A value of "S" here limits the
    ''' picker to the chosen year and blocks calculate and delete.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public Atividade As String = ""
    ''' <summary>
    ''' Copies of the amounts from the last BuscaValoresP100, used only by btnImprimir_Click. They
    ''' stay empty until an activity is refreshed, and Val("") gives 0, so the report then prints
    ''' 0.00.
    ''' </summary>
    Private VL_REC_NAO_DESONE As String = ""
    Private VL_DEDUCAO_REC_NAO_DESONE As String = ""
    Private VL_DEDUCAO_REC_BRUTA As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public TSPED As String = ""

    Private Sub frmF100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Val turns an empty or non-numeric year into 0, which falls through to the current-period
        ' branch. CDate parses these strings under the current culture, so they read day-first
        ' only where that culture is day-first.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            txtCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            Dim DataMes As Date = CDate("01/" & Format(Now, "MM/yyyy"))

            Dim _ANO As String = ""
            Dim _Mes As String = ""
            Dim mSped As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            mSped.CompetenciaAtual(CaixaEntrada, _ANO, _Mes)
            DataMes = CDate("01/" & _Mes & "/" & _ANO)
            ' Assigning a different Value raises txtCompetencia_ValueChanged, which checks whether
            ' this period is open.
            txtCompetencia.Value = DataMes
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the edited exclusion, base and contribution for the chosen activity, recalculates P200
    ''' in "S" mode, then reloads the screen through btnRefresh_Click.
    ''' </summary>
    Private Sub SalvarCalculo(ByVal COD_ATIV_ECON As String)
        Dim mP100 As New P100_Nova(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, _
                               ConnectionStringSPED, CaixaEntrada)
        mP100.REG = "P100"
        mP100.MES = Format(txtCompetencia.Value.Month, "00")
        mP100.ANO = txtCompetencia.Value.Year
        ' The first 8 characters of the combo text are the activity code. "<total>" has only 7
        ' characters, so Mid returns it whole and it reaches P100_Nova as the code.
        mP100.COD_ATIV_ECON = Mid(cmbCOD_ATIV_ECON.Text, 1, 8)

        mP100.VL_EXC = txtVL_EXC.Text.Trim
        mP100.VL_BC_CONT = txtVL_BC_CONT.Text.Trim
        mP100.VL_CONT_APU = txtVL_CONT_APU.Text.Trim

        ' On a single-line If, the parts joined by ':' all depend on the condition, so the message
        ' and the Exit Sub both run only on failure.
        If mP100.SalvarAlteracaoP100 = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub

        If mP100.CalculaP200(cmbCOD_ATIV_ECON, "S") = False Then MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, _
                                                                    "MENSAGEM") : Exit Sub

        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' This handler has two modes. With no text in the combo it only runs CalculaP200 in "L" mode
    ''' and passes it the combo. Otherwise it loads the stored P100 values for the chosen code and
    ''' derives the displayed totals.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim mP100 As New P100_Nova(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, _
                                   ConnectionStringSPED, CaixaEntrada)
        mP100.REG = "P100"
        mP100.MES = Format(txtCompetencia.Value.Month, "00")
        mP100.ANO = txtCompetencia.Value.Year
        mP100.Atividade = Atividade

        If cmbCOD_ATIV_ECON.Text.Trim.Length = 0 Then
            If mP100.CalculaP200(cmbCOD_ATIV_ECON, "L") = False Then MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, _
                                                                        "MENSAGEM") : Exit Sub

        Else
            mP100.COD_ATIV_ECON = Mid(cmbCOD_ATIV_ECON.Text, 1, 8)

            If mP100.BuscaValoresP100 = False Then Exit Sub

            ' The values arrive as text with a comma decimal. Val reads only "." as a decimal
            ' point, so "1234,56" becomes 1234.56 here, and Format then renders it with the
            ' current culture's separators.
            txtVL_REC_TOT_EST.Text = Format(Val(mP100.VL_REC_TOT_EST.Replace(",", ".")), "#,##0.00")
            txtVL_REC_ATIV_ESTAB.Text = Format(Val(mP100.VL_REC_ATIV_ESTAB.Replace(",", ".")), "#,##0.00")
            txtVL_EXC.Text = Format(Val(mP100.VL_EXC.Replace(",", ".")), "#,##0.00")
            txtVL_BC_CONT.Text = Format(Val(mP100.VL_BC_CONT.Replace(",", ".")), "#,##0.00")
            txtALIQ_CONT.Text = Format(Val(mP100.ALIQ_CONT.Replace(",", ".")), "#,##0.00")
            txtVL_CONT_APU.Text = Format(Val(mP100.VL_CONT_APU.Replace(",", ".")), "#,##0.00")

            ' The revenue outside this activity is the total minus this activity. For example,
            ' 1000 - 600 shows 400.00.
            txtTotal_VL_REC_ATIV_ESTAB.Text = Format(Val(mP100.VL_REC_TOT_EST.Replace(",", ".")) - _
                                                     Val(mP100.VL_REC_ATIV_ESTAB.Replace(",", ".")), "#,##0.00")

            ' The employer-share rate appears only on the "<total>" row. This test calls Val
            ' without Replace, so Val stops at the comma and "0,50" counts as 0. The rate is
            ' (non-exempt revenue - its deduction) / (total - gross deduction) * 0.2, so (300 -
            ' 50) / (1000 - 0) * 0.2 = 0.05, and the percent format shows it as 5.00%.
            If Val(mP100.VL_REC_TOT_EST) > 0 And Mid(cmbCOD_ATIV_ECON.Text, 1, 8) = "<total>" Then
                txtPatronal.Text = Format((Val(mP100.VL_REC_NAO_DESONE.Replace(",", ".")) - _
                                       Val(mP100.VL_DEDUCAO_REC_NAO_DESONE.Replace(",", "."))) / _
                                       (Val(mP100.VL_REC_TOT_EST.Replace(",", ".")) - _
                                       Val(mP100.VL_DEDUCAO_REC_BRUTA.Replace(",", "."))) * 0.2, "#0.00%")
            Else
                txtPatronal.Text = "0,00"
            End If


            txtVL_BC_CONT.Text = Val(mP100.VL_REC_ATIV_ESTAB.Replace(",", ".")) - _
                           Val(mP100.VL_EXC.Replace(",", "."))

            If Not Mid(cmbCOD_ATIV_ECON.Text, 1, 8) = "<total>" Then
                txtVL_CONT_APU.Text = Format(Val(txtVL_BC_CONT.Text.Replace(",", ".")) * _
                                             Val(mP100.ALIQ_CONT.Replace(",", ".")) / _
                                             100, "#,##0.00")
            End If

            txtVL_BC_CONT.Text = Format(Val(txtVL_BC_CONT.Text.Replace(",", ".")), "#,##0.00")
            ' Stored only on this branch, so the report shows the amounts of the last activity
            ' that was actually refreshed.
            VL_REC_NAO_DESONE = mP100.VL_REC_NAO_DESONE
            VL_DEDUCAO_REC_NAO_DESONE = mP100.VL_DEDUCAO_REC_NAO_DESONE
            VL_DEDUCAO_REC_BRUTA = mP100.VL_DEDUCAO_REC_BRUTA
        End If
    End Sub

    Private Sub LimpaTela()
        txtALIQ_CONT.Text = ""
        txtVL_BC_CONT.Text = ""
        txtVL_CONT_APU.Text = ""
        txtVL_EXC.Text = ""
        txtVL_REC_ATIV_ESTAB.Text = ""
        txtVL_REC_TOT_EST.Text = ""
        txtTotal_VL_REC_ATIV_ESTAB.Text = ""
        txtPatronal.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the fields before reloading so no values from the previous activity remain. Delete is
    ''' turned off only when the full text equals "&lt;total&gt;".
    ''' </summary>
    Private Sub cmbCOD_ATIV_ECON_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCOD_ATIV_ECON.SelectedIndexChanged
        LimpaTela()
        btnExcluir.Enabled = True
        If cmbCOD_ATIV_ECON.Text = "<total>" Then btnExcluir.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The checks run in order: historical connection, then a closed period, then the user's
    ''' confirmation. Each one exits before P100_Nova is created.
    ''' </summary>
    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado e/ou Excluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("O Cálculo ira reiniciar todos os valores já salvos da Apuração que eventualmente existam." & vbCrLf & vbCrLf & _
                  "Deseja Recalcular ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub


        Dim mP100 As New P100_Nova(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, _
                               ConnectionStringSPED, CaixaEntrada)
        mP100.REG = "P100"
        mP100.MES = Format(txtCompetencia.Value.Month, "00")
        mP100.ANO = txtCompetencia.Value.Year

        ProgressBar1.Visible = True
        lblStatus.Text = "Calculando P100 ..."
        lblStatus.Visible = True
        ' DoEvents lets the progress bar and label repaint before the long calculation blocks the
        ' UI thread.
        Application.DoEvents()

        Dim MaloteTributario As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)

        ' On failure the user sees the message, the failure text is sent to ProcessarMaloteEntrega
        ' for this period under "BLCP", and the method exits before P200 is calculated.
        If mP100.CalculaP100("N") = False Then MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM") : _
                                               MaloteTributario.ProcessarMaloteEntrega(CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "Processamento P100 Não Efetuado!", MySettingsUsuarioLogin) : _
                                               Exit Sub

        '----------------------------

        ProgressBar1.Visible = True
        lblStatus.Text = "Calculando P200 ..."
        lblStatus.Visible = True
        Application.DoEvents()

        Dim MaloteTributario2 As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)

        ' CalculaP200 runs only after P100 succeeded, and its failure is recorded with its own
        ' message.
        If mP100.CalculaP200(cmbCOD_ATIV_ECON, "S") = False Then MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM") : _
                                                                  MaloteTributario2.ProcessarMaloteEntrega(CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "Processamento P200 Não Efetuado!", MySettingsUsuarioLogin) : _
                                                  Exit Sub

        ' Moving to index 0 raises SelectedIndexChanged only if the index actually changes, and
        ' that handler clears and refreshes the screen.
        cmbCOD_ATIV_ECON.SelectedIndex = 0
        MsgBox("Calculo Efetuado Com Sucesso!")

        Dim MaloteTributario3 As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
        ' After both steps succeed, the same delivery call runs with an empty message.
        MaloteTributario3.ProcessarMaloteEntrega(CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "", MySettingsUsuarioLogin)

    End Sub

    ''' <summary>
    ''' Uses the same guards as btnCalcular_Click. ExcluirBlocoP receives only the month and year,
    ''' so it is not limited to one activity.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado e/ou Excluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Cálculo do Bloco P desta Competência?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim mP100 As New P100_Nova(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, _
                              ConnectionStringSPED, CaixaEntrada)

        mP100.MES = Format(txtCompetencia.Value.Month, "00")
        mP100.ANO = txtCompetencia.Value.Year

        If mP100.ExcluirBlocoP = False Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub

        ' Reloads the screen after the delete so the removed values disappear.
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' With no SPED connection the check is skipped, and OperacaoProibida keeps whatever value
        ' it had before.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        Dim _ANO As String = Format(txtCompetencia.Value.Year, "0000")
        Dim _MES As String = Format(txtCompetencia.Value.Month, "00")

        ' Reset first, so a later choice of an open period lifts a block set by a closed one.
        OperacaoProibida = False

        Dim StatusExercicio As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)

        Dim Status As String = ""
        Dim StatusDemonstrativos As String = ""
        StatusExercicio.RetornarStatusCompetencia(CaixaEntrada, _ANO, _MES, Status, StatusDemonstrativos, "", "")

        ' Any status other than "A", including an empty one left by the call, blocks calculation
        ' and deletion for this period.
        If Not Status = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & txtCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    ''' <summary>
    ''' Builds the report only from what is on screen and in the three stored fields, so it reflects
    ''' the last refresh and not the database.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        If MsgBox("Deseja imprimir ao Relatório de Conferência da CPRB?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim ANO As String
        Dim MES As String

        MES = Format(txtCompetencia.Value.Month, "00")
        ANO = Format(txtCompetencia.Value.Year, "0000")

        Try

            Dim CR As New rpt_CPRB
            ' Each value goes into the report formula as a quoted string literal. Single quotes in
            ' the name are doubled so the literal stays closed.
            CR.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(NomeCaixaEntrada, "'", "''") & " (" & CaixaEntrada & ") '"
            CR.DataDefinition.FormulaFields("Competencia").Text = "'" & MES & "/" & ANO & "'"


            CR.DataDefinition.FormulaFields("COL01").Text = "'" & txtVL_REC_TOT_EST.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL02").Text = "''"
            CR.DataDefinition.FormulaFields("COL03").Text = "'" & txtTotal_VL_REC_ATIV_ESTAB.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL04").Text = "'" & txtVL_REC_ATIV_ESTAB.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL05").Text = "'" & txtVL_EXC.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL06").Text = "'" & txtVL_BC_CONT.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL07").Text = "'" & txtALIQ_CONT.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL08").Text = "'" & txtVL_CONT_APU.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL09").Text = "'" & txtVL_CONT_APU.Text.Trim & "'"
            ' This activity's share of total revenue, with 0 when the total is zero to avoid
            ' dividing by it. For example, 600 / 1000 * 100 prints 60.00%.
            CR.DataDefinition.FormulaFields("COL10").Text = "'" & Format(If(Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim) = 0, 0, (Funcoes.MyVal(txtVL_REC_ATIV_ESTAB.Text.Trim) / Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim)) * 100), "#0.00") & "%'"
            CR.DataDefinition.FormulaFields("COL11").Text = "'" & Format(If(Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim) = 0, 0, (Funcoes.MyVal(txtTotal_VL_REC_ATIV_ESTAB.Text.Trim) / Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim)) * 100), "#0.00") & "%'"
            CR.DataDefinition.FormulaFields("COL12").Text = "'" & Format(Val(VL_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"
            CR.DataDefinition.FormulaFields("COL13").Text = "'" & Format(Val(VL_DEDUCAO_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"
            ' Non-exempt revenue minus its deduction, the numerator of the rate shown in
            ' txtPatronal.
            CR.DataDefinition.FormulaFields("COL14").Text = "'" & Format(Funcoes.MyVal(VL_REC_NAO_DESONE.Replace(",", ".")) - Funcoes.MyVal(VL_DEDUCAO_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"
            CR.DataDefinition.FormulaFields("COL15").Text = "'" & txtVL_REC_TOT_EST.Text.Trim & "'"
            CR.DataDefinition.FormulaFields("COL16").Text = "'" & Format(Val(VL_DEDUCAO_REC_BRUTA.Replace(",", ".")), "#,##0.00") & "'"
            ' Total revenue minus the gross deduction, the denominator of that same rate.
            CR.DataDefinition.FormulaFields("COL17").Text = "'" & Format(Funcoes.MyVal(txtVL_REC_TOT_EST.Text) - Funcoes.MyVal(VL_DEDUCAO_REC_BRUTA.Replace(",", ".")), "#,##0.00") & "'"
            CR.DataDefinition.FormulaFields("COL18").Text = "'" & txtPatronal.Text.Trim & "'"


            Dim frmPres As New rptViewer
            frmPres.rptDocument = CR

            frmPres.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim ml As New RFDP100Help
        ml.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves three buttons. The late-bound sender.name picks which detail view
    ''' RFDP100Detalhes opens.
    ''' </summary>
    Private Sub btnReceitaBruta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceitaBruta.Click, btnReceitaPorAtividade.Click, btnExclusoes.Click
        Dim m As New RFDP100Detalhes
        If sender.name = "btnReceitaBruta" Then
            m.Origem = "RECEITABRUTA"
        ElseIf sender.name = "btnReceitaPorAtividade" Then
            m.Origem = "RECEITAATIVIDADE"
        ElseIf sender.name = "btnExclusoes" Then
            m.Origem = "EXCLUSOES"
        End If


        m.ConnectionStringSPED = ConnectionStringSPED
        m.CaixaEntrada = CaixaEntrada
        m.Ano = txtCompetencia.Value.Year
        m.Mes = Format(txtCompetencia.Value.Month, "00")
        m.TSPED = TSPED

        ' Only indexes above 1 pass the combo text as the activity. Indexes 0 and 1 send an empty
        ' code.
        If cmbCOD_ATIV_ECON.SelectedIndex > 1 Then
            m.Cod_Atividade = cmbCOD_ATIV_ECON.Text
        Else
            m.Cod_Atividade = ""
        End If

        m.ShowDialog()

    End Sub
End Class
