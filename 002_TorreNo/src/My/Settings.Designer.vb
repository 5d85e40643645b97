Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AtenderSolicitacao() As String
            Get
                Return CType(Me("AtenderSolicitacao"),String)
            End Get
            Set
                Me("AtenderSolicitacao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CENTRALIZADOR() As String
            Get
                Return CType(Me("CENTRALIZADOR"),String)
            End Get
            Set
                Me("CENTRALIZADOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CertificadoSerial() As String
            Get
                Return CType(Me("CertificadoSerial"),String)
            End Get
            Set
                Me("CertificadoSerial") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ClassificarSolicitacao() As String
            Get
                Return CType(Me("ClassificarSolicitacao"),String)
            End Get
            Set
                Me("ClassificarSolicitacao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ConnectionStringCENTRALIZADOR() As String
            Get
                Return CType(Me("ConnectionStringCENTRALIZADOR"),String)
            End Get
            Set
                Me("ConnectionStringCENTRALIZADOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ConnectionStringMYGASGER() As String
            Get
                Return CType(Me("ConnectionStringMYGASGER"),String)
            End Get
            Set
                Me("ConnectionStringMYGASGER") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CriarProdutosCAT() As String
            Get
                Return CType(Me("CriarProdutosCAT"),String)
            End Get
            Set
                Me("CriarProdutosCAT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DigitarProdutoRelacionado() As String
            Get
                Return CType(Me("DigitarProdutoRelacionado"),String)
            End Get
            Set
                Me("DigitarProdutoRelacionado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EstaServidorHistorico() As String
            Get
                Return CType(Me("EstaServidorHistorico"),String)
            End Get
            Set
                Me("EstaServidorHistorico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ExcluirNF1() As String
            Get
                Return CType(Me("ExcluirNF1"),String)
            End Get
            Set
                Me("ExcluirNF1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ExercicioEscolhido() As String
            Get
                Return CType(Me("ExercicioEscolhido"),String)
            End Get
            Set
                Me("ExercicioEscolhido") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GestaoCompetencia() As String
            Get
                Return CType(Me("GestaoCompetencia"),String)
            End Get
            Set
                Me("GestaoCompetencia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HabilitarAutoRefreshDashTicketTSPED() As String
            Get
                Return CType(Me("HabilitarAutoRefreshDashTicketTSPED"),String)
            End Get
            Set
                Me("HabilitarAutoRefreshDashTicketTSPED") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HabilitarFilaTSPED() As String
            Get
                Return CType(Me("HabilitarFilaTSPED"),String)
            End Get
            Set
                Me("HabilitarFilaTSPED") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Intervencao() As String
            Get
                Return CType(Me("Intervencao"),String)
            End Get
            Set
                Me("Intervencao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MinutosAutoRefreshDashTicketTSPED() As String
            Get
                Return CType(Me("MinutosAutoRefreshDashTicketTSPED"),String)
            End Get
            Set
                Me("MinutosAutoRefreshDashTicketTSPED") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OpcaoCertificadoPublico() As String
            Get
                Return CType(Me("OpcaoCertificadoPublico"),String)
            End Get
            Set
                Me("OpcaoCertificadoPublico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PathNFeXML() As String
            Get
                Return CType(Me("PathNFeXML"),String)
            End Get
            Set
                Me("PathNFeXML") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermCadastroProdutos() As String
            Get
                Return CType(Me("PermCadastroProdutos"),String)
            End Get
            Set
                Me("PermCadastroProdutos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermGestaoCompetencia() As String
            Get
                Return CType(Me("PermGestaoCompetencia"),String)
            End Get
            Set
                Me("PermGestaoCompetencia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermMovimento() As String
            Get
                Return CType(Me("PermMovimento"),String)
            End Get
            Set
                Me("PermMovimento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermNotaServico() As String
            Get
                Return CType(Me("PermNotaServico"),String)
            End Get
            Set
                Me("PermNotaServico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermSincronizacaoCad() As String
            Get
                Return CType(Me("PermSincronizacaoCad"),String)
            End Get
            Set
                Me("PermSincronizacaoCad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXGiaContabilistaDDD() As String
            Get
                Return CType(Me("TelaTORROREXGiaContabilistaDDD"),String)
            End Get
            Set
                Me("TelaTORROREXGiaContabilistaDDD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXGiaContabilistaTelefone() As String
            Get
                Return CType(Me("TelaTORROREXGiaContabilistaTelefone"),String)
            End Get
            Set
                Me("TelaTORROREXGiaContabilistaTelefone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXGiaRepresentanteLegalDDD() As String
            Get
                Return CType(Me("TelaTORROREXGiaRepresentanteLegalDDD"),String)
            End Get
            Set
                Me("TelaTORROREXGiaRepresentanteLegalDDD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXGiaRepresentanteLegalNome() As String
            Get
                Return CType(Me("TelaTORROREXGiaRepresentanteLegalNome"),String)
            End Get
            Set
                Me("TelaTORROREXGiaRepresentanteLegalNome") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXGiaRepresentanteLegalTelefone() As String
            Get
                Return CType(Me("TelaTORROREXGiaRepresentanteLegalTelefone"),String)
            End Get
            Set
                Me("TelaTORROREXGiaRepresentanteLegalTelefone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisNumeroDaOrdem() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisNumeroDaOrdem"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisNumeroDaOrdem") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisOrgao() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisOrgao"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisOrgao") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisPrimeiraFolha() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisPrimeiraFolha"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisPrimeiraFolha") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisRegistroNumero() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisRegistroNumero"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisRegistroNumero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisSocioResponsavelCPF() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisSocioResponsavelCPF"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisSocioResponsavelCPF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisSocioResponsavelNome() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisSocioResponsavelNome"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisSocioResponsavelNome") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelaTORROREXLivrosFiscaisUltimaFolha() As String
            Get
                Return CType(Me("TelaTORROREXLivrosFiscaisUltimaFolha"),String)
            End Get
            Set
                Me("TelaTORROREXLivrosFiscaisUltimaFolha") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TicketCompetenciaFechada() As String
            Get
                Return CType(Me("TicketCompetenciaFechada"),String)
            End Get
            Set
                Me("TicketCompetenciaFechada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TrocarStatusNFE() As String
            Get
                Return CType(Me("TrocarStatusNFE"),String)
            End Get
            Set
                Me("TrocarStatusNFE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UltimaCaixaEntradaSelecionada() As String
            Get
                Return CType(Me("UltimaCaixaEntradaSelecionada"),String)
            End Get
            Set
                Me("UltimaCaixaEntradaSelecionada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UltimoEmailOperador() As String
            Get
                Return CType(Me("UltimoEmailOperador"),String)
            End Get
            Set
                Me("UltimoEmailOperador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UltimoGrupoEconomicoSelecionado() As String
            Get
                Return CType(Me("UltimoGrupoEconomicoSelecionado"),String)
            End Get
            Set
                Me("UltimoGrupoEconomicoSelecionado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UsuarioLogin() As String
            Get
                Return CType(Me("UsuarioLogin"),String)
            End Get
            Set
                Me("UsuarioLogin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ValidaNCM() As String
            Get
                Return CType(Me("ValidaNCM"),String)
            End Get
            Set
                Me("ValidaNCM") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.TorreNo.My.MySettings
            Get
                Return Global.TorreNo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
