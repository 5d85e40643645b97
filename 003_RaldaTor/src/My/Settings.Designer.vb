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
        Public Property IDCentralizador() As String
            Get
                Return CType(Me("IDCentralizador"),String)
            End Get
            Set
                Me("IDCentralizador") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ConnectionStringDB2() As String
            Get
                Return CType(Me("ConnectionStringDB2"),String)
            End Get
            Set
                Me("ConnectionStringDB2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ConnectionStringDB() As String
            Get
                Return CType(Me("ConnectionStringDB"),String)
            End Get
            Set
                Me("ConnectionStringDB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NomeCentralizador() As String
            Get
                Return CType(Me("NomeCentralizador"),String)
            End Get
            Set
                Me("NomeCentralizador") = value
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
        Public Property ClienteAssinante() As String
            Get
                Return CType(Me("ClienteAssinante"),String)
            End Get
            Set
                Me("ClienteAssinante") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UltimaPastaSelecaoValidacao() As String
            Get
                Return CType(Me("UltimaPastaSelecaoValidacao"),String)
            End Get
            Set
                Me("UltimaPastaSelecaoValidacao") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NotaFiscalSQL() As String
            Get
                Return CType(Me("NotaFiscalSQL"),String)
            End Get
            Set
                Me("NotaFiscalSQL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UltimoSistemaFiscal() As String
            Get
                Return CType(Me("UltimoSistemaFiscal"),String)
            End Get
            Set
                Me("UltimoSistemaFiscal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ECFCFOPIsentasTrib() As String
            Get
                Return CType(Me("ECFCFOPIsentasTrib"),String)
            End Get
            Set
                Me("ECFCFOPIsentasTrib") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ECFCFOPSubs() As String
            Get
                Return CType(Me("ECFCFOPSubs"),String)
            End Get
            Set
                Me("ECFCFOPSubs") = value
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
        Public Property leiauteNFe() As String
            Get
                Return CType(Me("leiauteNFe"),String)
            End Get
            Set
                Me("leiauteNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property leiauteInutNFe() As String
            Get
                Return CType(Me("leiauteInutNFe"),String)
            End Get
            Set
                Me("leiauteInutNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property leiauteConsultaCadastro() As String
            Get
                Return CType(Me("leiauteConsultaCadastro"),String)
            End Get
            Set
                Me("leiauteConsultaCadastro") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property leiauteConsStatServ() As String
            Get
                Return CType(Me("leiauteConsStatServ"),String)
            End Get
            Set
                Me("leiauteConsStatServ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property leiauteConsSitNFe() As String
            Get
                Return CType(Me("leiauteConsSitNFe"),String)
            End Get
            Set
                Me("leiauteConsSitNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property leiauteCancNFe() As String
            Get
                Return CType(Me("leiauteCancNFe"),String)
            End Get
            Set
                Me("leiauteCancNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property cabecMsg() As String
            Get
                Return CType(Me("cabecMsg"),String)
            End Get
            Set
                Me("cabecMsg") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property procNFe() As String
            Get
                Return CType(Me("procNFe"),String)
            End Get
            Set
                Me("procNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PathNFeSchemas() As String
            Get
                Return CType(Me("PathNFeSchemas"),String)
            End Get
            Set
                Me("PathNFeSchemas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property consReciNFe() As String
            Get
                Return CType(Me("consReciNFe"),String)
            End Get
            Set
                Me("consReciNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property enviNFe() As String
            Get
                Return CType(Me("enviNFe"),String)
            End Get
            Set
                Me("enviNFe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PathNFeWSDL() As String
            Get
                Return CType(Me("PathNFeWSDL"),String)
            End Get
            Set
                Me("PathNFeWSDL") = value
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
        Public Property EmailRemetenteXML() As String
            Get
                Return CType(Me("EmailRemetenteXML"),String)
            End Get
            Set
                Me("EmailRemetenteXML") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LogoSplashCliente() As String
            Get
                Return CType(Me("LogoSplashCliente"),String)
            End Get
            Set
                Me("LogoSplashCliente") = value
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
        Public Property CaixaEntradaBaseRelacionaProduto() As String
            Get
                Return CType(Me("CaixaEntradaBaseRelacionaProduto"),String)
            End Get
            Set
                Me("CaixaEntradaBaseRelacionaProduto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AbaSPED() As String
            Get
                Return CType(Me("AbaSPED"),String)
            End Get
            Set
                Me("AbaSPED") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ConvSintegra() As String
            Get
                Return CType(Me("ConvSintegra"),String)
            End Get
            Set
                Me("ConvSintegra") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property QtdeCaixasOperandoINTE() As String
            Get
                Return CType(Me("QtdeCaixasOperandoINTE"),String)
            End Get
            Set
                Me("QtdeCaixasOperandoINTE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OrigemClienteCentralizador() As String
            Get
                Return CType(Me("OrigemClienteCentralizador"),String)
            End Get
            Set
                Me("OrigemClienteCentralizador") = value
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
        Public Property RegimeOEM() As String
            Get
                Return CType(Me("RegimeOEM"),String)
            End Get
            Set
                Me("RegimeOEM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CertificadosGestao() As String
            Get
                Return CType(Me("CertificadosGestao"),String)
            End Get
            Set
                Me("CertificadosGestao") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:3991/WSGerenciaCertificadoDigital.asmx")>  _
        Public ReadOnly Property RaldaTor_WSGerenciaCertificadoDigital_WSGerenciaCertificadoDigital() As String
            Get
                Return CType(Me("RaldaTor_WSGerenciaCertificadoDigital_WSGerenciaCertificadoD"& _ 
                        "igital"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ServidorTaldaToGer() As String
            Get
                Return CType(Me("ServidorTaldaToGer"),String)
            End Get
            Set
                Me("ServidorTaldaToGer") = value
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
        Public Property ExcluirArquivoECF() As String
            Get
                Return CType(Me("ExcluirArquivoECF"),String)
            End Get
            Set
                Me("ExcluirArquivoECF") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BloqueioAplicacao() As String
            Get
                Return CType(Me("BloqueioAplicacao"),String)
            End Get
            Set
                Me("BloqueioAplicacao") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CfopBloqueio() As String
            Get
                Return CType(Me("CfopBloqueio"),String)
            End Get
            Set
                Me("CfopBloqueio") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CaixasEntradasRestritas() As String
            Get
                Return CType(Me("CaixasEntradasRestritas"),String)
            End Get
            Set
                Me("CaixasEntradasRestritas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Tela08UltimoTipoDoArquivo() As String
            Get
                Return CType(Me("Tela08UltimoTipoDoArquivo"),String)
            End Get
            Set
                Me("Tela08UltimoTipoDoArquivo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Tela08UltimoTipoMovimento() As String
            Get
                Return CType(Me("Tela08UltimoTipoMovimento"),String)
            End Get
            Set
                Me("Tela08UltimoTipoMovimento") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Tela08UltimoFormato() As String
            Get
                Return CType(Me("Tela08UltimoFormato"),String)
            End Get
            Set
                Me("Tela08UltimoFormato") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SubirXMLAdHoc() As String
            Get
                Return CType(Me("SubirXMLAdHoc"),String)
            End Get
            Set
                Me("SubirXMLAdHoc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MarcarNFEImpSPED() As String
            Get
                Return CType(Me("MarcarNFEImpSPED"),String)
            End Get
            Set
                Me("MarcarNFEImpSPED") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NaoPodeImprimirDANFE() As String
            Get
                Return CType(Me("NaoPodeImprimirDANFE"),String)
            End Get
            Set
                Me("NaoPodeImprimirDANFE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ManifestacaoCiencia() As String
            Get
                Return CType(Me("ManifestacaoCiencia"),String)
            End Get
            Set
                Me("ManifestacaoCiencia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ManifestacaoConfirmacao() As String
            Get
                Return CType(Me("ManifestacaoConfirmacao"),String)
            End Get
            Set
                Me("ManifestacaoConfirmacao") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ManifestacaoDesconhecimento() As String
            Get
                Return CType(Me("ManifestacaoDesconhecimento"),String)
            End Get
            Set
                Me("ManifestacaoDesconhecimento") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ManifestacaoOperNaoRealizada() As String
            Get
                Return CType(Me("ManifestacaoOperNaoRealizada"),String)
            End Get
            Set
                Me("ManifestacaoOperNaoRealizada") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ManifestacaoDestinatario() As String
            Get
                Return CType(Me("ManifestacaoDestinatario"),String)
            End Get
            Set
                Me("ManifestacaoDestinatario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RespeitaDataLimite() As String
            Get
                Return CType(Me("RespeitaDataLimite"),String)
            End Get
            Set
                Me("RespeitaDataLimite") = value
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
        Public Property AdminUser() As String
            Get
                Return CType(Me("AdminUser"),String)
            End Get
            Set
                Me("AdminUser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UsuarioNome() As String
            Get
                Return CType(Me("UsuarioNome"),String)
            End Get
            Set
                Me("UsuarioNome") = value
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
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PermGestaoProcesso() As String
            Get
                Return CType(Me("PermGestaoProcesso"),String)
            End Get
            Set
                Me("PermGestaoProcesso") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PerfilUsuario() As String
            Get
                Return CType(Me("PerfilUsuario"),String)
            End Get
            Set
                Me("PerfilUsuario") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property VerSenha() As String
            Get
                Return CType(Me("VerSenha"),String)
            End Get
            Set
                Me("VerSenha") = value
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
        Public Property IPServerHist() As String
            Get
                Return CType(Me("IPServerHist"),String)
            End Get
            Set
                Me("IPServerHist") = value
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
        Public Property ZALSALIXLight() As String
            Get
                Return CType(Me("ZALSALIXLight"),String)
            End Get
            Set
                Me("ZALSALIXLight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UFCentralizador() As String
            Get
                Return CType(Me("UFCentralizador"),String)
            End Get
            Set
                Me("UFCentralizador") = value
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
        Public Property TempoMonitorECF() As String
            Get
                Return CType(Me("TempoMonitorECF"),String)
            End Get
            Set
                Me("TempoMonitorECF") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TempoMonitorNFES() As String
            Get
                Return CType(Me("TempoMonitorNFES"),String)
            End Get
            Set
                Me("TempoMonitorNFES") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TempoMonitorNFEE() As String
            Get
                Return CType(Me("TempoMonitorNFEE"),String)
            End Get
            Set
                Me("TempoMonitorNFEE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TempoMonitorSAT() As String
            Get
                Return CType(Me("TempoMonitorSAT"),String)
            End Get
            Set
                Me("TempoMonitorSAT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TempoMonitorNFC() As String
            Get
                Return CType(Me("TempoMonitorNFC"),String)
            End Get
            Set
                Me("TempoMonitorNFC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UsaTORROREXDatabase() As String
            Get
                Return CType(Me("UsaTORROREXDatabase"),String)
            End Get
            Set
                Me("UsaTORROREXDatabase") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UsuarioEmail() As String
            Get
                Return CType(Me("UsuarioEmail"),String)
            End Get
            Set
                Me("UsuarioEmail") = value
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
        Public Property ShadowCenter() As String
            Get
                Return CType(Me("ShadowCenter"),String)
            End Get
            Set
                Me("ShadowCenter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RodandoLocalmenteTelveza() As String
            Get
                Return CType(Me("RodandoLocalmenteTelveza"),String)
            End Get
            Set
                Me("RodandoLocalmenteTelveza") = value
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
        Friend ReadOnly Property Settings() As Global.RaldaTor.My.MySettings
            Get
                Return Global.RaldaTor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
