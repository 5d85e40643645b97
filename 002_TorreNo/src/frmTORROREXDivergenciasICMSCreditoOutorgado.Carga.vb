' Partial code of the form that checks an inbox's ICMS granted-credit ("crédito outorgado") setup
' and prepares the screen for it. The constructor stores the MYGASGER, CENTRALIZADOR and SPED
' connection strings and binds the shared OleDb command to the SPED connection. Load can close the
' form when the inbox ignores Sefaz or lacks an adjustment code. Otherwise it sets the competence
' date, converts the adjustment code and sets which controls are shown. Load reads the public
' fields CredOutorgado and COD_AJ_APUR_18, so a caller must assign them before showing the form.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports TORROREXFuncoes
Imports System.IO.Ports

Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ctrl+S selects every row of dtg one index at a time. The comparison binds tighter than And,
    ''' so the test is e.Control And (e.KeyCode = Keys.S).
    ''' </summary>
    Private Sub frmImpMovDOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control And e.KeyCode = Keys.S Then

            ' *** SELECIONAR TODOS ***'
            Dim row As Integer

            For row = 0 To dtg.Rows.Count - 1

                dtg.Rows(row).Selected = True

            Next

        End If

    End Sub

#Region "DECLARAÇÃO DE VARIÁVEIS"

    ''' <summary>
    ''' Form-wide state shared by the form's methods. The flag-like strings hold "S"/"N" values, and
    ''' CredOutorgado only counts as on when it is exactly "S".
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim Dataset As New DataSet
    Dim DTmaparesumo As New DataSet
    Dim OperacaoProibida As Boolean = False
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public CaixaEntrada As String = ""
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Dim NomeDatabaseSPED As String = ""
    Public NomeCaixaEntrada As String = ""
    Dim CaixaEntradaNome As String = ""
    Dim CaixaEntradaIE As String = ""
    Dim CaixaEntradaCidade As String = ""
    Dim CaixaEntradaUF As String = ""
    Dim CaixaEntradaFone As String = ""
    Dim CaixaEntradaEndereco As String = ""
    Dim CaixaEntradaNro As String = ""
    Dim CaixaEntradaComplemento As String = ""
    Dim CaixaEntradaBairro As String = ""
    Dim CaixaEntradaCEP As String = ""
    Dim CaixaEntradaContato As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public NomeComputador As String = ""
    Dim RegimeTributario As String = ""
    Dim GrupoEconomico As String = ""
    Public PRD As String = "N"
    Public INV As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    Public WSProducaoPRD As String = "N"
    Public VL_PADRAO_DIVERGENCIA As String = ""
    Dim COD_MOD As String = ""
    Dim IND_OPER As String = ""
    Public COD_AJ_APUR_18 As String = ""
    Dim CX_COD_AJ_APUR_18 As String = ""
    Public CredOutorgado As String = ""
    Dim CredOutorgadoSintetico As Boolean = False
    Dim RegimeEspecialICMS2 As String = ""
    Dim AjusteCreditoOutorgadoRealizado As Boolean = False
    Dim AjusteCreditoOutorgadoComMediaNoFaturamentoRealizado As Boolean = False
    Dim LimiteCredito As String = ""
    Dim strOrigemTela As String = ""
    Dim PegaCaptionBotao As String = ""

#End Region

    ''' <summary>
    ''' The connection strings are stored and cmd is bound to the SPED connection before
    ''' InitializeComponent. The holiday helper Feriado is built from the MYGASGER and CENTRALIZADOR
    ''' connections.
    ''' </summary>
    Public Sub New(_ConnectionStringMYGASGER As String, _ConnectionStringCENTRALIZADOR As String, _ConnectionStringSPED As String, _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        ' FERIADOS

        Feriado = New Feriados(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The validation steps each close the form and leave with Exit Sub. This keeps the later setup
    ''' from running on a closed form.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        Dim DadosSPED As New TORROREXFuncoes.DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        If DadosSPED.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada está com o indicador 'Ignorar Sefaz' como 'SIM'." & vbNewLine & _
                   "Impossível operar esta funcionalidade!", vbExclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        ' This stop applies only when the granted credit is on ("S") and no adjustment code was
        ' assigned. With the default empty CredOutorgado it is skipped.
        If COD_AJ_APUR_18.Trim = "" And CredOutorgado = "S" Then
            MsgBox("Código de Ajuste não Configurada para a Caixa de Entrada." & vbNewLine & _
                   "Impossível operar esta funcionalidade!", vbExclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        cmbTipoDocumento.Items.Clear()

        ' Only granted-credit mode fills the document-type combo, and it preselects "Saída" at
        ' index 1. Otherwise the combo stays empty.
        If CredOutorgado = "S" Then
            cmbTipoDocumento.Items.Add("Entrada")
            cmbTipoDocumento.Items.Add("Saída")
            cmbTipoDocumento.SelectedIndex = 1
        End If

        btnGerarEstornoE113.Enabled = False

        ' Val turns an empty or non-numeric exercise into 0, which falls through to the
        ' current-competence branch. For exercise Y, the strings are built day/month/year as
        ' 01/01/Y and 31/12/Y, so the picker is limited to that year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01" & "/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01" & "/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12" & "/" & MySettingsExercicioEscolhido)
        Else
            ' Aqui temos que pegar o mês da competencia vigente quando não é servidor historico.
            CompetenciaInicial = CDate("01" & "/" & Format((Now), "MM/yyyy"))
            ' The first CompetenciaInicial from the system clock is replaced once CompetenciaAtual
            ' fills _Ano and _Mes for the inbox. For example, _Mes "03" and year Y give 01/03/Y.
            Dim _Mes As String = ""
            Dim _Ano As String = ""
            Dim CP As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
            CP.CompetenciaAtual(CaixaEntrada, _Ano, _Mes)
            CompetenciaInicial = CDate("01" & "/" & _Mes & "/" & _Ano)
            dtpCompetencia.Value = CompetenciaInicial
        End If

        Dim E111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER,
                                        ConnectionStringCENTRALIZADOR,
                                        ConnectionStringSPED,
                                        CaixaEntrada)
        ' Keeps the adjustment code as configured before conversion. Converte_Cod_Ajuste receives
        ' COD_AJ_APUR_18 as both arguments and may overwrite it.
        CX_COD_AJ_APUR_18 = COD_AJ_APUR_18
        Try
            E111.Converte_Cod_Ajuste(COD_AJ_APUR_18, COD_AJ_APUR_18)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' A conversion error leaves the form open but skips the group check and the visibility
            ' setup below. The estorno button stays disabled.
            Exit Sub
        End Try

        If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringMYGASGER, CaixaEntrada) = True Then
            GrupoEconomico = "DORMENIA"
        End If

        ' The print button is shown only in granted-credit mode. The second grid, the total label,
        ' the rules text and the divergence button always start hidden.
        btnImprimir.Visible = False
        If CredOutorgado = "S" Then
            btnImprimir.Visible = True
        End If
        dtg2.Visible = False
        lblTotolCreditoOutorgado.Visible = False
        txtRegrasCreditoOutorgado.Visible = False
        btnDivergenciaCreditoOutorgado.Visible = False

    End Sub

    ''' <summary>
    ''' Close alone does not dispose a form shown with ShowDialog, so Dispose is called as well to
    ''' release it.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
