' Holds the form's state as public and private fields, most of them strings starting empty or as
' "N", and handles construction and disposal of its designer components.
Partial Public Class frmTORROREXGestaoCIAP
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer

  Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
  Private OperacaoProibida As Boolean = False
  Public MySettingsEstaServidorHistorico As String = ""
  Public MySettingsExercicioEscolhido As String = ""
  Public ConnectionStringSPED As String = ""
  ''' <summary>
  ''' These five flags start as the string "N" rather than as Boolean values.
  ''' </summary>
  Public INTE As String = "N"
  Public INV As String = "N"
  Public TSPED As String = "N"
  Public WSProducaoPRD As String = "N"
  Public PRD As String = "N"
  Public IndAtiv As String = ""
  Public CaixaEntrada As String = ""
  Public CaixaEntradaNome As String = ""
  Public CaixaEntradaIE As String = ""
  Public CaixaEntradaUF As String = ""
  Public CaixaEntradaMunicipio As String = ""
  Public Acao As String = ""
  Public CriterioPeriodoCalculoBlocoG As String = ""

  '* DICIONÁRIO DE VARIÁVEIS NO FORMULÁRIO
  Public MySettingsConnectionStringMYGASGER As String = ""
  Public MySettingsConnectionStringCENTRALIZADOR As String = ""
  Public MySettingsIDCentralizador As String = ""
  Public MySettingsUsuarioLogin As String = ""
  Public MySettingsDigitarProdutoRelacionado As String = ""
  Public MySettingsPermSincronizacaoCad As String = ""
  Public MySettingsNomeCentralizador As String = ""
  Public MySettingsPermCadastroProdutos = ""
  Public MySettingsValidaNCM As String = ""
  Public MySettingsPerfilUsuario As String = ""
  Public MySettingsClassificarSolicitacao As String = ""
  Public MySettingsAtenderSolicitacao As String = ""
  Public MySettingsCriarProdutosCAT As String = ""
  Private StatusCorrente As String = ""
  Private StatusCorrenteFederal As String = ""

  ''' <summary>
  ''' Field initializers above run first, then InitializeComponent builds the controls declared by
  ''' the designer.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Finally block makes sure the base form is always disposed, even if releasing components
    ' throws.
    Try
      ' Managed components are released only on an explicit Dispose, not when disposing is False,
      ' and are skipped when none were created.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
