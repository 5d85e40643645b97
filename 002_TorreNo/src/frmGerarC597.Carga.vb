' Handles closing the form and its load sequence. Loading stops at once when the inbox is flagged
' to ignore Sefaz. Otherwise it picks the period for txtCompetencia, reads the tax flags that set
' Me.UF, and fills the adjustment-code, state, document-type, status and observation combos. When
' FiltroC3 and FiltroC4 are both set, it ends by refreshing the grid with processed records.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Environment
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports System.Threading.Thread
Imports System.Reflection.Assembly
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports Microsoft.VisualBasic.FileIO
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

Partial Public Class frmGerarC597
    Inherits System.Windows.Forms.Form

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' The form is closed first and then disposed, so nothing on it should be touched after
        ' this handler.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmNFEV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim DadosSped As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim pAnoInicial As String
        Dim pCnjECnpjEstab As String

        ' This check comes before any combo is filled, and Exit Sub skips the rest of the load
        ' once Close is requested.
        If DadosSped.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------
        'CARREGO COMPETENCIA
        '-----------------------------------------------------------------------------------------------------------------
        pAnoInicial = ""
        pCnjECnpjEstab = ""
        ' On a historical server with a chosen year Y, the picker is held to 01/01/Y through
        ' 31/12/Y. These literals are day-first, so they parse as intended only under a day-month
        ' culture.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            txtCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            Dim DataCriacao As Date
            DataCriacao = CDate("01/" & Format(Now, "MM/yyyy"))

            pAnoInicial = ""
            pCnjECnpjEstab = ""
            Dim TSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            ' CompetenciaAtual fills both ByRef strings. The second is used as the month and the
            ' first as the year, so "03" and Y give day 1 of March Y.
            TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, pAnoInicial, pCnjECnpjEstab)
            DataCriacao = CDate("01/" & pCnjECnpjEstab & "/" & pAnoInicial)

            txtCompetencia.Value = DataCriacao
        End If
        ' An inherited period overrides either branch. In historical mode it must fall inside the
        ' Min/Max range set above, or the picker rejects it.
        If CompetenciaHerdada <> "" Then
            txtCompetencia.Value = CDate(CompetenciaHerdada)
        End If

        Dim pAliquotaInterestadual As String = ""
        Dim pExigirEscrituracaoRegA100 As String = ""
        Dim pCrt As String = ""
        Dim pIndIEST As String = ""
        Dim pEstoqueC170 As String = ""
        Dim pSomaIpiBaseIcms As String = ""
        Dim pIndPerfilC100 As String = ""
        Dim pIndCod As String = ""
        Dim pIndCodC170 As String = ""
        Dim pIndCodC175 As String = ""

        ' Me.UF is filled here and is needed by the adjustment-code table built next.
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, pAliquotaInterestadual, pExigirEscrituracaoRegA100, Me.UF, pCrt, pIndIEST, pEstoqueC170, pSomaIpiBaseIcms, pIndPerfilC100, pIndCod, pIndCodC170, False, pIndCodC175)

        ' The code list is built for the state, cleared of any selection, and then trimmed by
        ' FiltroC3 and FiltroC4.
        DadosSped.CriaTabela10Digitos(Me.cmbCOD_AJ, Me.UF)
        Me.cmbCOD_AJ.SelectedIndex = -1
        Funcoes.RemoveCodigosNaoAplicaveis(Me.cmbCOD_AJ, FiltroC3, FiltroC4)
        Funcoes.CriaComboUF(Me.cmbUF, False)

        cmbTipoDocumento.Items.Clear()
        ' Each entry pairs a two-digit model code with the document's direction.
        cmbTipoDocumento.Items.Add("06-NFe (Entrada)")
        cmbTipoDocumento.Items.Add("06-NFe (Saída)")
        cmbTipoDocumento.Items.Add("28-NFe (Entrada)")
        cmbTipoDocumento.Items.Add("28-NFe (Saída)")
        cmbTipoDocumento.Items.Add("29-NFe (Entrada)")
        cmbTipoDocumento.Items.Add("29-NFe (Saída)")
        cmbTipoDocumento.Items.Add("66-NFe (Entrada)")
        cmbTipoDocumento.Items.Add("66-NFe (Saída)")

        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("Não Processados")
        cmbStatus.Items.Add("Processados")
        cmbStatus.SelectedIndex = 0

        Me.RdICMSPropio.Checked = True
        Me.ProgressBar1.Visible = False

        Dim Obs As New TORROREXFuncoes.TORROREXObservacoes(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, "", CaixaEntrada)
        Obs.PopulaCombo(Nothing, Me.cmbObservacoesC595, False)

        ' Both filters must be non-empty. The refresh is then called directly with Nothing
        ' arguments, after the status is switched to processed.
        If FiltroC3 <> "" And FiltroC4 <> "" Then
            cmbStatus.Text = "Processados"
            btnRefresh_Click(Nothing, Nothing)
        End If

    End Sub

End Class
