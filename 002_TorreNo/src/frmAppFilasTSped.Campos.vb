''' <summary>
''' The values the menu's product-registration ticket button (btnAcompanhamentoTicketTurboSPEDNFEEnt)
''' hands to the queue screen. The session values start as the ones frmLogin left in Diversos,
''' which the screen's other caller relies on. The two auto-refresh values are the user's
''' settings themselves, so the caller reads back what was changed on the screen.
''' </summary>
Partial Public Class frmAppFilasTSped

    Public ConnectionStringDB2 As String = Diversos.ConnectionStringDB2
    Public UsuarioLogin As String = Diversos.UsuarioLogin
    Public AdminUser As String = Diversos.AdminUser
    Public AssumirCNPJPLU As String = ""

    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsIPServerHist As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""

    Public Property MySettingsHabilitarAutoRefreshDashTicketTSPED As String
        Get
            Return My.Settings.HabilitarAutoRefreshDashTicketTSPED
        End Get
        Set(ByVal value As String)
            My.Settings.HabilitarAutoRefreshDashTicketTSPED = value
        End Set
    End Property

    Public Property MySettingsMinutosAutoRefreshDashTicketTSPED As String
        Get
            Return My.Settings.MinutosAutoRefreshDashTicketTSPED
        End Get
        Set(ByVal value As String)
            My.Settings.MinutosAutoRefreshDashTicketTSPED = value
        End Set
    End Property

End Class
