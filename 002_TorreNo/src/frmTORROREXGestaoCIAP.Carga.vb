' Sets up the CIAP management form when it loads, and closes it from the exit button. If the inbox
' is flagged to ignore Sefaz, the form closes at once. Otherwise the competence date picker is
' capped at the open competence, or at today when none is open. The G125 and G130 dates start from
' that competence. The movement-type, document-model and issuer combos are filled, the
' G125/G126/G130 groups and two tab pages start disabled, and a label shows the calculation
' criterion.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.Validacao
Imports System.Data.SqlClient

Partial Public Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

    Private Sub frmG110_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Dados As New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Exit Sub stops the rest of Load from running on a form that is already closing.
        If Dados.VerificarSeIgnoraSefaz(CaixaEntrada) Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." + vbCrLf + _
                   "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        Dim Competencia As String = ""
        ' Competencia is filled by reference. "N" means no competence is open, and any other value
        ' goes through CDate, so it must parse as a date.
        VerificaCompetenciaAberta(Competencia)

        If Competencia = "N" Then
            dtpCompetencia.MaxDate = Now.Date
            dtpCompetencia.Value = Now.Date
            lblCompetencia.Text = "Competência Fechada"
            lblCompetencia.ForeColor = Color.Red
        Else
            ' MaxDate is set before Value, so the new value never exceeds the old limit.
            dtpCompetencia.MaxDate = CDate(Competencia)
            dtpCompetencia.Value = CDate(Competencia)
            lblCompetencia.Text = "Competência Aberta"
            lblCompetencia.ForeColor = Color.ForestGreen
        End If

        ' Both documents' dates start at the competence chosen above.
        dtpG125DT_MOV.Value = dtpCompetencia.Value
        dtpG130DT_DOC.Value = dtpCompetencia.Value

        Dim Tabelas As New Tabelas
        Tabelas.CriaTabelaTipoMovimentacao(cmbG125TIPO_MOV)
        Tabelas.CriaTabelaModeloDocumentos(cmbG130COD_MOD)

        ' *** Montar Combos *** '

        cmbG130IND_EMIT.Items.Clear()
        cmbG130IND_EMIT.Items.Add("0-Emissão própria")
        cmbG130IND_EMIT.Items.Add("1-Terceiros")

        gpG125.Enabled = False
        gpG126.Enabled = False
        gpG130.Enabled = False

        tcG126.TabPages("tpG126").Enabled = False
        tcG126.TabPages("tpG130").Enabled = False

        ' A criterion other than P, A or N leaves the label unchanged.
        If CriterioPeriodoCalculoBlocoG = "P" Then
            lblopcaoCalculo.Text = "Receitas/Notas Período Atual"
            lblopcaoCalculo.ForeColor = Color.Black

        ElseIf CriterioPeriodoCalculoBlocoG = "A" Then
            lblopcaoCalculo.Text = "Receitas/Notas Período Anterior (Crédito Extemporâneo)"
            lblopcaoCalculo.ForeColor = Color.Black

        ElseIf CriterioPeriodoCalculoBlocoG = "N" Then
            lblopcaoCalculo.Text = "Caixa de Entrada não possui CIAP, tela habilitada para consulta."
            lblopcaoCalculo.ForeColor = Color.Red

        End If

    End Sub

    Private Sub btnG110Sair_Click(sender As Object, e As EventArgs) Handles btnG110Sair.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
