' Sets up the Simples Nacional calculation screen and refreshes its accumulated-figures grids. On
' load it fills the entry-box combo, reads the company's default annex and SPED flags, sets the
' competence date, and limits which annex buttons can be used. It then hands off to the
' accumulated view. RefreshTela rebuilds the billing, payroll and prior-year billing grids from
' the form's shared CaixaEntrada, chkConsolidado and dtpCompetencia values, and then totals them.
Imports ValdaNo
Imports TORROREXFuncoes

Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    Private Sub frmConsultaDeAnexos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim objCalculoSimplesNacional As New CalculoSimplesNacional
        Dim CompetenciaAtual As String
        Dim AnoAtual As String

        ' Provisional value only; it is overwritten after the current competence is read from the
        ' competence table.
        dtpCompetencia.Value = Format(Now, "MM/yyyy")

        objCalculoSimplesNacional.PopulaCmbCaixaEntradas(Me.cmbCaixaEntrada, Me.CaixaEntrada)
        objCalculoSimplesNacional.BuscaAnexoPadrao(Me.CaixaEntrada, Me.IndAtivAnexo, Me.IndAtivSPEDFederal)
        ' Stored as day-01 text so the first competence can be handled as a date string.
        Me.PrimeiraCompetencia = "01/" & objCalculoSimplesNacional.BuscaPrimeiraCompetencia(Me.CaixaEntrada)


        'Define a Última Competência, baseada na tabela de Competências ****ATENÇÃO: apenas aplicável a partir de 2019 (com SPEDs implantados)
        AnoAtual = ""
        CompetenciaAtual = ""
        Dim ObjTSPEDCompetencia As New TSPEDCompetencia(Diversos.ConnectionStringDB)
        Call ObjTSPEDCompetencia.CompetenciaAtual(CaixaEntrada, AnoAtual, CompetenciaAtual)
        ' Caps the year at 2017 because the screen only calculates up to 2017. For example, a
        ' current competence of 2019 opens on the same month of 2017.
        If AnoAtual > 2017 Then
            AnoAtual = 2017
        End If
        Me.dtpCompetencia.Value = "01/" & CompetenciaAtual & "/" & AnoAtual


        'Configurações para entrada de anexos, baseadas no Anexo Ativo definido no Cadastro de Empresas

        If Me.IndAtivAnexo <> "0" Then
            Me.Anexo = Me.IndAtivAnexo
            If Me.IndAtivSPEDFederal = 1 Then
                Me.btnAnexo1.Enabled = False
                Me.btnAnexo2.Enabled = False
            End If

            ' Annexes 3–6 are all disabled and then only the matching one is re-enabled. With
            ' IndAtivAnexo "4", btnAnexo4 is the only one of these left usable.
            Me.btnAnexo3.Enabled = False
            Me.btnAnexo4.Enabled = False
            Me.btnAnexo5.Enabled = False
            Me.btnAnexo6.Enabled = False

            If Me.IndAtivAnexo = "3" Then
                Me.btnAnexo3.Enabled = True
            End If
            If Me.IndAtivAnexo = "4" Then
                Me.btnAnexo4.Enabled = True
            End If
            If Me.IndAtivAnexo = "5" Then
                Me.btnAnexo5.Enabled = True
            End If
            If Me.IndAtivAnexo = "6" Then
                Me.btnAnexo6.Enabled = True
            End If
        End If

        ' Loading ends by running the accumulated-tab action, so the grids are filled as soon as
        ' the form opens.
        Call btnAcumulado_Click(sender, e)

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub RefreshTela()
        ' Any competence from 2018 onward is refused unless Producao is "N".
        If Me.dtpCompetencia.Value.Year >= 2018 And Me.Producao <> "N" Then
            Dim AlertaAno As String
            AlertaAno = ""
            AlertaAno = "Essa tela realiza cálculos e operações SOMENTE até 2017."
            AlertaAno = AlertaAno & vbCrLf
            AlertaAno = AlertaAno & "Para calcular anos anteriores, informe a competência na tela inicial, reabrindo o Simples Nacional."
            MsgBox(AlertaAno, vbCritical, "ATENÇÃO")
            Exit Sub
        End If

        If Me.TabControl1.SelectedTab.Name = "tabAcumulado" Then
            Dim objCalculoSimnNacional As New CalculoSimplesNacional

            Dim PeriodoFimFaturamento As Date
            Dim PeriodoInicioFaturamento As Date


            ' The window starts 12 months before the competence. For example, competence 03/2017
            ' gives 03/2016.
            PeriodoFimFaturamento = Format(Me.dtpCompetencia.Value.AddMonths(-12), "MM/yyyy")

            ' Uses the month before the competence, switching to the previous year when the
            ' competence is January. So 01/2017 passes year 2016 and month 12.
            PeriodoInicioFaturamento = Func_Ultimo_Dia_Mes(IIf(Me.dtpCompetencia.Value.Month = 1, Me.dtpCompetencia.Value.AddYears(-1).Year, Me.dtpCompetencia.Value.Year), Me.dtpCompetencia.Value.AddMonths(-1).Month)

            ' When no data is returned, default rows are created so the grid still has a layout to
            ' format and total.
            If objCalculoSimnNacional.PopulaGridFaturamento(Me.dtgFaturamento, PeriodoFimFaturamento, PeriodoInicioFaturamento, Me.CaixaEntrada, Me.chkConsolidado.Checked, Me.dtpCompetencia) = False Then
                Call Me.CriaLinhasDataGrid(Me.dtgFaturamento)
            End If
            Call Me.FormataDataGrid(Me.dtgFaturamento)


            If objCalculoSimnNacional.PopulaGridFolhaPgto(Me.dtgFolhaPgto, Me.CaixaEntrada, Me.chkConsolidado.Checked) = False Then
                Call Me.CriaLinhasDataGrid(Me.dtgFolhaPgto)
            End If
            Call Me.FormataDataGrid(Me.dtgFolhaPgto)


            If objCalculoSimnNacional.PopulaGridFaturamentoAnoAnterior(Me.dtgFaturamentoAnual, PeriodoFimFaturamento, PeriodoInicioFaturamento, Me.CaixaEntrada, Me.chkConsolidado.Checked, Me.dtpCompetencia) = False Then
            End If
            Me.FormataDataGrid(Me.dtgFaturamentoAnual)

            ' Saving is allowed only when the operation is not forbidden and the view is not
            ' consolidated.
            If Me.OperacaoProibida = False Then
                If Me.chkConsolidado.Checked = True Then
                    Me.btnSalvar.Enabled = False
                Else
                    Me.btnSalvar.Enabled = True
                End If
            Else
                Me.btnSalvar.Enabled = False
            End If

            Call Me.CalculaTotaisGridFaturamento()

        ElseIf Me.TabControl1.SelectedTab.Name = "tabAnexo1" Then
            ' The Annex 1 tab is refreshed by simulating its OK button.
            Me.btnOkAnexo1.PerformClick()
        End If

    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Call Me.RefreshTela()
    End Sub

End Class
