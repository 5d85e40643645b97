' Drives the P100 screen: a competence-month picker, an activity-code combo and value boxes backed
' by the P100 class, which does all loading, calculating, saving and deleting against the
' connection strings held in the public fields. Changing the month asks TSPEDCompetencia whether
' that month is open and sets OperacaoProibida, which Calcular and Excluir test before touching
' data. Changing the combo selection clears the boxes and calls btnRefresh_Click, which fetches
' the selected code's values and derives base, contribution and percentage. Calcular runs
' CalculaP100, then CalculaP200, then walks every combo item, letting each selection refresh the
' boxes before SalvarCalculo stores them, and reports the outcome through TSPEDMalote when TSPED
' is "S".
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmP100

    ''' <summary>
    ''' Used only by the report code in btnImprimir_Click, through MyVal.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Set by txtCompetencia_ValueChanged when the chosen month is not active; btnCalcular_Click
    ''' and btnExcluir_Click refuse to run while it is True.
    ''' </summary>
    Dim OperacaoProibida As Boolean = False

    ''' <summary>
    ''' These public fields are read throughout the form but never assigned in it, so they must be
    ''' filled before the form loads; "S" in MySettingsEstaServidorHistorico switches to read-only
    ''' historical mode.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public ConnectionStringSPED As String = ""

    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public Atividade As String = ""

    ''' <summary>
    ''' Cached from the last btnRefresh_Click that found values, so the report can show the figures
    ''' behind the percentage without querying again.
    ''' </summary>
    Private VL_REC_NAO_DESONE As String = ""
    Private VL_DEDUCAO_REC_NAO_DESONE As String = ""
    Private VL_DEDUCAO_REC_BRUTA As String = ""

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public TSPED As String = ""

    Private Sub frmF100_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CDate parses the built text with the current culture, so this relies on a day-first date
        ' format; the same holds for every "01/..." string below.
        txtCompetencia.Value = CDate("01/" & Format(Now, "MM/yyyy"))

        ' Historical mode pins the picker to the chosen year (Jan 1 to Dec 31); otherwise the
        ' current competence for this CaixaEntrada is fetched. Setting Value raises
        ' txtCompetencia_ValueChanged, which rechecks whether the month is open.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then

            txtCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)

        Else

            Dim vCompetencia As Date = CDate("01/" & Format(Now, "MM/yyyy"))

            Dim cVano As String = ""
            Dim cVmes As String = ""

            Dim CmpSPED As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            ' CompetenciaAtual fills cVano and cVmes by reference; both must come back non-empty
            ' or the CDate below raises.
            CmpSPED.CompetenciaAtual(CaixaEntrada, cVano, cVmes)

            vCompetencia = CDate("01/" & cVmes & "/" & cVano)

            txtCompetencia.Value = vCompetencia


        End If


    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Dispose follows Close so the form's controls are released at once.
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Persists the values currently in the boxes for the selected activity, then reruns
    ''' CalculaP200 and refreshes; the boxes must already hold the row loaded by btnRefresh_Click,
    ''' as btnCalcular_Click arranges.
    ''' </summary>
    Private Sub SalvarCalculo(ByVal COD_ATIV_ECON As String)

        Dim P100Calculo As New P100(MySettingsConnectionStringMYGASGER,
                                                     MySettingsConnectionStringCENTRALIZADOR,
                                                     ConnectionStringSPED,
                                                     CaixaEntrada)
        P100Calculo.REG = "P100"
        P100Calculo.MES = Format(txtCompetencia.Value.Month, "00")
        P100Calculo.ANO = txtCompetencia.Value.Year
        ' The key is the first 8 characters of the combo text, the same cut used in
        ' btnRefresh_Click.
        P100Calculo.COD_ATIV_ECON = Mid(cmbCOD_ATIV_ECON.Text, 1, 8)

        ' The box text goes through as displayed, i.e. already formatted with group and decimal
        ' separators.
        P100Calculo.VL_EXC = txtVL_EXC.Text.Trim
        P100Calculo.VL_BC_CONT = txtVL_BC_CONT.Text.Trim
        P100Calculo.VL_CONT_APU = txtVL_CONT_APU.Text.Trim

        If Not P100Calculo.SalvarAlteracaoP100() Then
            MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Mode "S" here, against "L" in btnRefresh_Click when nothing is selected; the combo is
        ' passed itself so the call can work on its items.
        If Not P100Calculo.CalculaP200(cmbCOD_ATIV_ECON, "S") Then
            MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else

            btnRefresh_Click(Nothing, Nothing)

        End If

    End Sub
    ''' <summary>
    ''' Loads and derives the figures for the selected activity; with an empty combo it only runs
    ''' CalculaP200 in mode "L" and leaves the boxes untouched.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Dim P100Calculo As New P100(MySettingsConnectionStringMYGASGER,
                                                     MySettingsConnectionStringCENTRALIZADOR,
                                                     ConnectionStringSPED,
                                                     CaixaEntrada)

        P100Calculo.REG = "P100"
        P100Calculo.MES = Format(txtCompetencia.Value.Month, "00")
        P100Calculo.ANO = txtCompetencia.Value.Year

        P100Calculo.Atividade = Atividade

        If cmbCOD_ATIV_ECON.Text.Trim.Length = 0 Then
            If Not P100Calculo.CalculaP200(cmbCOD_ATIV_ECON, "L") Then
                MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            Else

            End If
        Else

            P100Calculo.COD_ATIV_ECON = Mid(cmbCOD_ATIV_ECON.Text, 1, 8)

            ' A failed lookup exits silently, leaving the boxes as LimpaTela left them.
            If Not P100Calculo.BuscaValoresP100() Then
                Exit Sub
            End If

            ' Stored values use a comma decimal; Val only understands a dot, so the comma is
            ' swapped first: "1234,5" becomes 1234.5, shown as 1,234.50 or 1.234,50 depending on
            ' culture.
            txtVL_REC_TOT_EST.Text = Format(Val(P100Calculo.VL_REC_TOT_EST.Replace(",", ".")), "#,##0.00")
            txtVL_REC_ATIV_ESTAB.Text = Format(Val(P100Calculo.VL_REC_ATIV_ESTAB.Replace(",", ".")), "#,##0.00")
            txtVL_EXC.Text = Format(Val(P100Calculo.VL_EXC.Replace(",", ".")), "#,##0.00")
            txtVL_BC_CONT.Text = Format(Val(P100Calculo.VL_BC_CONT.Replace(",", ".")), "#,##0.00")
            txtALIQ_CONT.Text = Format(Val(P100Calculo.ALIQ_CONT.Replace(",", ".")), "#,##0.00")
            txtVL_CONT_APU.Text = Format(Val(P100Calculo.VL_CONT_APU.Replace(",", ".")), "#,##0.00")

            ' Revenue outside this activity: total 1000 minus activity 600 gives 400.
            txtTotal_VL_REC_ATIV_ESTAB.Text = Format((Val(P100Calculo.VL_REC_TOT_EST.Replace(",", "."))) - (Val(P100Calculo.VL_REC_ATIV_ESTAB.Replace(",", "."))), "#,##0.00")

            ' Percentage is (non-relieved revenue minus its deductions) divided by (total revenue
            ' minus gross deductions), times 0.2; the "%" format multiplies by 100, so (300 - 50)
            ' / (1000 - 0) * 0.2 = 0.05 shows as 5.00%.
            If Val(P100Calculo.VL_REC_TOT_EST) > 0 Then
                txtPatronal.Text =
                    Format(((Val(P100Calculo.VL_REC_NAO_DESONE.Replace(",", ".")) - _
                            Val(P100Calculo.VL_DEDUCAO_REC_NAO_DESONE.Replace(",", "."))) / _
                       (Val(P100Calculo.VL_REC_TOT_EST.Replace(",", ".")) - _
                        Val(P100Calculo.VL_DEDUCAO_REC_BRUTA.Replace(",", ".")))) * 0.2, _
                    "#0.00%")
            End If

            ' Recomputes the base as activity revenue minus exclusions, overwriting the stored
            ' figure shown above; the Double is turned into text with the current culture, and the
            ' Replace below lets Val read a comma decimal.
            txtVL_BC_CONT.Text = Val(P100Calculo.VL_REC_ATIV_ESTAB.Replace(",", ".")) - Val(P100Calculo.VL_EXC.Replace(",", "."))

            ' The "<total>" row keeps its stored contribution; other rows get base times rate/100,
            ' e.g. 500 * (1.5 / 100) = 7.50.
            If Not Mid(cmbCOD_ATIV_ECON.Text, 1, 8) = "<total>" Then
                txtVL_CONT_APU.Text = Format((Val(txtVL_BC_CONT.Text.Replace(",", ".")) * (Val(P100Calculo.ALIQ_CONT.Replace(",", ".")) / 100)), "#,##0.00")
            End If

            txtVL_BC_CONT.Text = Format(Val(txtVL_BC_CONT.Text.Replace(",", ".")), "#,##0.00")

            VL_REC_NAO_DESONE = P100Calculo.VL_REC_NAO_DESONE
            VL_DEDUCAO_REC_NAO_DESONE = P100Calculo.VL_DEDUCAO_REC_NAO_DESONE
            VL_DEDUCAO_REC_BRUTA = P100Calculo.VL_DEDUCAO_REC_BRUTA

        End If

    End Sub
    ''' <summary>
    ''' Blanks every result box so a failed lookup does not leave the previous activity's figures on
    ''' screen.
    ''' </summary>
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

    Private Sub cmbCOD_ATIV_ECON_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCOD_ATIV_ECON.SelectedIndexChanged

        LimpaTela()

        ' Deletion is disabled on the "<total>" row.
        btnExcluir.Enabled = True
        If cmbCOD_ATIV_ECON.Text = "<total>" Then
            btnExcluir.Enabled = False
        End If

        ' Also fires whenever code changes SelectedIndex, which is how btnCalcular_Click loads
        ' each row before saving it.
        btnRefresh_Click(Nothing, Nothing)

    End Sub
    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado e/ou Excluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Confirmation is required because the calculation resets any values already saved for the
        ' period.
        If MsgBox("O Cálculo ira reiniciar todos os valores já salvos da Apuração que eventualmente existam." & vbNewLine & vbNewLine & "Deseja Recalcular ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim P100Calculo As New P100(MySettingsConnectionStringMYGASGER,
                                               MySettingsConnectionStringCENTRALIZADOR,
                                               ConnectionStringSPED,
                                               CaixaEntrada)

        P100Calculo.REG = "P100"
        P100Calculo.MES = Format(txtCompetencia.Value.Month, "00")
        P100Calculo.ANO = txtCompetencia.Value.Year

        ProgressBar1.Visible = True
        lblStatus.Text = "Calculando P100 ..."
        lblStatus.Visible = True
        Application.DoEvents()

        ' P100 must succeed before P200 runs; each failure stops the sequence and, when TSPED is
        ' "S", sends the message to TSPEDMalote under "BLCP".
        If Not P100Calculo.CalculaP100() Then
            MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM")
            If TSPED = "S" Then
                Dim TSP As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                TSP.ProcessarMaloteEntrega(Me.CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "Processamento P100 Não Efetuado!", Me.MySettingsUsuarioLogin)
            End If
            Exit Sub
        End If

        ProgressBar1.Visible = True
        lblStatus.Text = "Calculando P200 ..."
        lblStatus.Visible = True
        Application.DoEvents()

        If Not P100Calculo.CalculaP200(cmbCOD_ATIV_ECON, "S") Then
            MsgBox("Processamento Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM")
            If TSPED = "S" Then
                Dim TSP As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                TSP.ProcessarMaloteEntrega(Me.CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "Processamento P200 Não Efetuado!", Me.MySettingsUsuarioLogin)
            End If
            Exit Sub
        Else

            ProgressBar1.Visible = True

            ProgressBar1.Maximum = cmbCOD_ATIV_ECON.Items.Count - 1
            lblStatus.Text = "Salvando Bloco P ... "
            lblStatus.Visible = True
            Application.DoEvents()

            For I As Integer = 0 To cmbCOD_ATIV_ECON.Items.Count - 1
                cmbCOD_ATIV_ECON.SelectedIndex = I

                If Not cmbCOD_ATIV_ECON.Text = "" And Not cmbCOD_ATIV_ECON.Text = "<total>" Then
                    lblStatus.Text = "Salvando Bloco P ... NCM: " & cmbCOD_ATIV_ECON.Text
                    Application.DoEvents()

                    ' Displayed text has group separators, so dots are stripped before the comma
                    ' becomes the decimal point: "1.234,50" gives "1234.50" and 1234.5, whereas
                    ' swapping only the comma would make Val stop at 1.234.
                    txtVL_BC_CONT.Text = Format(Val(txtVL_REC_ATIV_ESTAB.Text.Replace(".", "").Replace(",", ".")) - Val(txtVL_EXC.Text.Replace(".", "").Replace(",", ".")), "#0.00")
                    ' Contribution is base times rate percent: 1234.50 * (2 / 100) = 24.69.
                    txtVL_CONT_APU.Text = Format(Val(txtVL_BC_CONT.Text.Trim.Replace(".", "").Replace(",", ".")) * (Val(txtALIQ_CONT.Text.Trim.Replace(".", "").Replace(",", ".")) / 100), "#0.00")
                    SalvarCalculo(cmbCOD_ATIV_ECON.Text)
                End If

                ProgressBar1.Value = I
                Application.DoEvents()
            Next

            lblStatus.Text = ""
            ' Returns the selection to the first item, which again triggers a refresh.
            cmbCOD_ATIV_ECON.SelectedIndex = 0

            MsgBox("Calculo Efetuado Com Sucesso!")

            If TSPED = "S" Then
                Dim TSP As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                ' An empty message marks a successful run for "BLCP".
                TSP.ProcessarMaloteEntrega(Me.CaixaEntrada, txtCompetencia.Value.Year, Format(txtCompetencia.Value.Month, "00"), "BLCP", "", Me.MySettingsUsuarioLogin)
            End If
        End If

    End Sub
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado e/ou Excluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Cálculo do Bloco P desta Competência?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim P100Calculo As New P100(MySettingsConnectionStringMYGASGER,
                                                      MySettingsConnectionStringCENTRALIZADOR,
                                                      ConnectionStringSPED,
                                                      CaixaEntrada)

        ' Only month and year are set; ExcluirBlocoP deletes the whole period, not one activity.
        P100Calculo.MES = Format(txtCompetencia.Value.Month, "00")
        P100Calculo.ANO = txtCompetencia.Value.Year

        If Not P100Calculo.ExcluirBlocoP() Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else

            btnRefresh_Click(sender, e)

        End If

    End Sub
    ''' <summary>
    ''' Reruns on every month change, including those made in Load; an empty ConnectionStringSPED
    ''' skips the check, leaving OperacaoProibida as it was.
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged

        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim vAno As String = Format(txtCompetencia.Value.Year, "0000")
        Dim vMes As String = Format(txtCompetencia.Value.Month, "00")

        ' Cleared first so a move from a closed month to an open one re-enables calculation.
        OperacaoProibida = False

        Dim TSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)

        Dim ATIVCM As String = ""
        Dim STATUSCM As String = ""

        Dim Extra1CM As String = ""
        Dim Extra2CM As String = ""

        TSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, vAno, vMes, ATIVCM, STATUSCM, Extra1CM, Extra2CM)

        ' Any status other than "A", including an empty one, marks the month closed.
        If Not ATIVCM = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & txtCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        If 1 = 1 Then
            Exit Sub
        End If

        If MsgBox("Deseja imprimir ao Relatório de Conferência da CPRB?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim vMes As String = Format(txtCompetencia.Value.Month, "00")
        Dim vAno As String = Format(txtCompetencia.Value.Year, "0000")


        Try

            Dim CryRpt As New rpt_CPRB

            ' Formula text must be a quoted string literal, so single quotes in the name are
            ' doubled.
            CryRpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(NomeCaixaEntrada, "'", "''") & " (" & CaixaEntrada & ") '"

            CryRpt.DataDefinition.FormulaFields("Competencia").Text = "'" & vMes & "/" & vAno & "'"

            CryRpt.DataDefinition.FormulaFields("COL01").Text = "'" & txtVL_REC_TOT_EST.Text.Trim & "'"

            CryRpt.DataDefinition.FormulaFields("COL02").Text = "''"

            CryRpt.DataDefinition.FormulaFields("COL03").Text = "'" & txtTotal_VL_REC_ATIV_ESTAB.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL04").Text = "'" & txtVL_REC_ATIV_ESTAB.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL05").Text = "'" & txtVL_EXC.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL06").Text = "'" & txtVL_BC_CONT.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL07").Text = "'" & txtALIQ_CONT.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL08").Text = "'" & txtVL_CONT_APU.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL09").Text = "'" & txtVL_CONT_APU.Text.Trim & "'"

            ' Activity and non-activity shares of total revenue are sent as percentages, e.g. 600
            ' / 1000 * 100 gives 60.00%.
            CryRpt.DataDefinition.FormulaFields("COL10").Text = "'" & Format(((Funcoes.MyVal(txtVL_REC_ATIV_ESTAB.Text.Trim)) / Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim)) * 100, "#0.00") & "%'"

            CryRpt.DataDefinition.FormulaFields("COL11").Text = "'" & Format(((Funcoes.MyVal(txtTotal_VL_REC_ATIV_ESTAB.Text.Trim)) / Funcoes.MyVal(txtVL_REC_TOT_EST.Text.Trim)) * 100, "#0.00") & "%'"

            CryRpt.DataDefinition.FormulaFields("COL12").Text = "'" & Format(Val(VL_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"
            CryRpt.DataDefinition.FormulaFields("COL13").Text = "'" & Format(Val(VL_DEDUCAO_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"
            CryRpt.DataDefinition.FormulaFields("COL14").Text = "'" & Format(Funcoes.MyVal(VL_REC_NAO_DESONE.Replace(",", ".")) - _
                                                                      Funcoes.MyVal(VL_DEDUCAO_REC_NAO_DESONE.Replace(",", ".")), "#,##0.00") & "'"

            CryRpt.DataDefinition.FormulaFields("COL15").Text = "'" & txtVL_REC_TOT_EST.Text.Trim & "'"
            CryRpt.DataDefinition.FormulaFields("COL16").Text = "'" & Format(Val(VL_DEDUCAO_REC_BRUTA.Replace(",", ".")), "#,##0.00") & "'"
            CryRpt.DataDefinition.FormulaFields("COL17").Text = "'" & Format(Funcoes.MyVal(txtVL_REC_TOT_EST.Text) - Funcoes.MyVal(VL_DEDUCAO_REC_BRUTA.Replace(",", ".")), "#,##0.00") & "'"

            CryRpt.DataDefinition.FormulaFields("COL18").Text = "'" & txtPatronal.Text.Trim & "'"


            Dim View As New rptViewer
            View.rptDocument = CryRpt
            View.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try


    End Sub

    ''' <summary>
    ''' Opens the help window modally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Help As New RFDP100Help
        Help.ShowDialog()
    End Sub
End Class
