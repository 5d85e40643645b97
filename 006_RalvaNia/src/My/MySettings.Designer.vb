Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.nfp.fazenda.sp.gov.br/ws/arquivocf.asmx")>  _
        Public ReadOnly Property RalvaNia_NFPECF_ArquivoCF() As String
            Get
                Return CType(Me("RalvaNia_NFPECF_ArquivoCF"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.nfp.fazenda.sp.gov.br/ws/arquivonf_mod1.asmx")>  _
        Public ReadOnly Property RalvaNia_NFPNF1_ArquivoNF_Mod1() As String
            Get
                Return CType(Me("RalvaNia_NFPNF1_ArquivoNF_Mod1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeCancelamento2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFECancelamento2_NfeCancelamento2() As String
            Get
                Return CType(Me("RalvaNia_NFECancelamento2_NfeCancelamento2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeConsulta2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEConsulta2_NfeConsulta2() As String
            Get
                Return CType(Me("RalvaNia_NFEConsulta2_NfeConsulta2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeInutilizacao2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEInutilizacao2_NfeInutilizacao2() As String
            Get
                Return CType(Me("RalvaNia_NFEInutilizacao2_NfeInutilizacao2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeRecepcao2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFERecepcao2_NfeRecepcao2() As String
            Get
                Return CType(Me("RalvaNia_NFERecepcao2_NfeRecepcao2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeRetRecepcao2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFERetRecepcao2_NfeRetRecepcao2() As String
            Get
                Return CType(Me("RalvaNia_NFERetRecepcao2_NfeRetRecepcao2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/nfeweb/services/NfeStatusServico2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEStatusServico2_NfeStatusServico2() As String
            Get
                Return CType(Me("RalvaNia_NFEStatusServico2_NfeStatusServico2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.fazenda.sp.gov.br/ws/cadconsultacadastro2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFECadConsultaCadastro2_CadConsultaCadastro2() As String
            Get
                Return CType(Me("RalvaNia_NFECadConsultaCadastro2_CadConsultaCadastro2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.fazenda.sp.gov.br/cteWEB/services/cteConsulta.asmx")>  _
        Public ReadOnly Property RalvaNia_CTEConsultaCT_CteConsulta() As String
            Get
                Return CType(Me("RalvaNia_CTEConsultaCT_CteConsulta"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://homologacao.nfe.fazenda.sp.gov.br/eventosWEB/services/RecepcaoEvento.asmx")>  _
        Public ReadOnly Property RalvaNia_NFERecepcaoEvento_RecepcaoEvento() As String
            Get
                Return CType(Me("RalvaNia_NFERecepcaoEvento_RecepcaoEvento"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.nfe.fazenda.gov.br/NfeDownloadNF/NfeDownloadNF.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEDownloadNF_NfeDownloadNF() As String
            Get
                Return CType(Me("RalvaNia_NFEDownloadNF_NfeDownloadNF"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://hom.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx")>  _
        Public ReadOnly Property RalvaNia_NFeDistribuicaoDFe_NFeDistribuicaoDFe() As String
            Get
                Return CType(Me("RalvaNia_NFeDistribuicaoDFe_NFeDistribuicaoDFe"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://hom.nfe.fazenda.gov.br/NFeConsultaDest/NFeConsultaDest.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEConsultaDest_NFeConsultaDest() As String
            Get
                Return CType(Me("RalvaNia_NFEConsultaDest_NFeConsultaDest"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.sefaz.ba.gov.br/webservices/NfeConsulta/NfeConsulta.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEConsulta_BA_NfeConsulta() As String
            Get
                Return CType(Me("RalvaNia_NFEConsulta_BA_NfeConsulta"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.fazenda.pr.gov.br/nfe/NFeConsulta3")>  _
        Public ReadOnly Property RalvaNia_NFEConsulta_PR_NfeConsulta3() As String
            Get
                Return CType(Me("RalvaNia_NFEConsulta_PR_NfeConsulta3"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.fazenda.sp.gov.br/ws/nfeconsulta2.asmx")>  _
        Public ReadOnly Property RalvaNia_NFEConsulta_SP_NfeConsulta2() As String
            Get
                Return CType(Me("RalvaNia_NFEConsulta_SP_NfeConsulta2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://nfe.sefaz.ce.gov.br:80/nfe2/services/CadConsultaCadastro2")>  _
        Public ReadOnly Property RalvaNia_CadConsultaCadastro3_CadConsultaCadastro2() As String
            Get
                Return CType(Me("RalvaNia_CadConsultaCadastro3_CadConsultaCadastro2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://app1.garbebex.example/RFDSetUserServerWS/RFDSetUserRecuperar.asmx")>  _
        Public ReadOnly Property RalvaNia_RFDSetuserRecuperar_RFDSetUserRecuperar() As String
            Get
                Return CType(Me("RalvaNia_RFDSetuserRecuperar_RFDSetUserRecuperar"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.prefeitura.sp.gov.br/ws/lotenfe.asmx")>  _
        Public ReadOnly Property RalvaNia_NFS_SaoPaulo_LoteNFe() As String
            Get
                Return CType(Me("RalvaNia_NFS_SaoPaulo_LoteNFe"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://producao.ginfes.com.br//ServiceGinfesImpl")>  _
        Public ReadOnly Property RalvaNia_NFS_GINFES_ServiceGinfesImplService() As String
            Get
                Return CType(Me("RalvaNia_NFS_GINFES_ServiceGinfesImplService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://app1.garbebex.example/servicos/ws/RFDWS.asmx")>  _
        Public ReadOnly Property RalvaNia_RFDWS_RFDWS() As String
            Get
                Return CType(Me("RalvaNia_RFDWS_RFDWS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://wssatsp.fazenda.sp.gov.br/CfeConsultarLotes/CfeConsultarLotes.asmx")>  _
        Public ReadOnly Property RalvaNia_SATConsultarLotes_SP_CfeConsultaLotes() As String
            Get
                Return CType(Me("RalvaNia_SATConsultarLotes_SP_CfeConsultaLotes"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.prefeitura.sp.gov.br/ws/LoteNFTS.asmx")>  _
        Public ReadOnly Property RalvaNia_NTFS_SaoPaulo_LoteNFTS() As String
            Get
                Return CType(Me("RalvaNia_NTFS_SaoPaulo_LoteNFTS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://preprodefdreinf.receita.fazenda.gov.br/WsREINF/RecepcaoLoteReinf.svc")>  _
        Public ReadOnly Property RalvaNia_REINF_RecepcaoLoteReinf_RecepcaoLoteReinf() As String
            Get
                Return CType(Me("RalvaNia_REINF_RecepcaoLoteReinf_RecepcaoLoteReinf"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://hom-reinf.receita.fazenda.gov.br/WsREINF/ConsultasReinf.svc")>  _
        Public ReadOnly Property RalvaNia_REINF_ConsultasReinf_ConsultasReinf() As String
            Get
                Return CType(Me("RalvaNia_REINF_ConsultasReinf_ConsultasReinf"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.cte.fazenda.gov.br/CTeDistribuicaoDFe/CTeDistribuicaoDFe.asmx")>  _
        Public ReadOnly Property RalvaNia_CTeDistribuicaoDFe_CTeDistribuicaoDFe() As String
            Get
                Return CType(Me("RalvaNia_CTeDistribuicaoDFe_CTeDistribuicaoDFe"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://app1.garbebex.example/Servicos/ITWS/ServicosInternos/ServicosNFE.asmx")>  _
        Public ReadOnly Property RalvaNia_ConsultarNFE_ServicosNFE() As String
            Get
                Return CType(Me("RalvaNia_ConsultarNFE_ServicosNFE"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://app1.garbebex.example/Servicos/ITWS/ServicosInternos/ServicosCTE.asmx")>  _
        Public ReadOnly Property RalvaNia_ConsultaCTE_ServicosCTE() As String
            Get
                Return CType(Me("RalvaNia_ConsultaCTE_ServicosCTE"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://app1.garbebex.example/Servicos/ITWS/ServicosInternos/ServicosCAD.asmx")>  _
        Public ReadOnly Property RalvaNia_ConsultaCAD_ServicosCAD() As String
            Get
                Return CType(Me("RalvaNia_ConsultaCAD_ServicosCAD"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://app1.garbebex.example/Servicos/ITWS/ServicosInternos/ServicosEnviarEvento.asmx")>  _
        Public ReadOnly Property RalvaNia_ServicosEnviarEvento_ServicosEnviarEvento() As String
            Get
                Return CType(Me("RalvaNia_ServicosEnviarEvento_ServicosEnviarEvento"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfehomologacao.etransparencia.com.br/sp.taubate/webservice/aws_dcl.aspx")>  _
        Public ReadOnly Property RalvaNia_br_com_etransparencia_nfehomologacao_ws_dcl() As String
            Get
                Return CType(Me("RalvaNia_br_com_etransparencia_nfehomologacao_ws_dcl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.etransparencia.com.br/sp.taubate/webservice/aws_dcl.aspx")>  _
        Public ReadOnly Property RalvaNia_NFSPrefTaubateProd_ws_dcl() As String
            Get
                Return CType(Me("RalvaNia_NFSPrefTaubateProd_ws_dcl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://apps.correios.com.br/SigepMasterJPA/AtendeClienteService/AtendeCliente")>  _
        Public ReadOnly Property RalvaNia_SIGEP2_AtendeClienteService() As String
            Get
                Return CType(Me("RalvaNia_SIGEP2_AtendeClienteService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.nfe.fazenda.gov.br/NFeRecepcaoEvento4/NFeRecepcaoEvento4.asmx")>  _
        Public ReadOnly Property RalvaNia_RecepcaoEventoNFE4_NFeRecepcaoEvento4() As String
            Get
                Return CType(Me("RalvaNia_RecepcaoEventoNFE4_NFeRecepcaoEvento4"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://reinf.receita.fazenda.gov.br/WsREINFConsultas/ConsultasReinf.svc")>  _
        Public ReadOnly Property RalvaNia_REINF_Consulta2_ConsultasReinf() As String
            Get
                Return CType(Me("RalvaNia_REINF_Consulta2_ConsultasReinf"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://reinf.receita.fazenda.gov.br/WsREINF/RecepcaoLoteReinf.svc")>  _
        Public ReadOnly Property RalvaNia_REINF_RecepcaoLote2_RecepcaoLoteReinf() As String
            Get
                Return CType(Me("RalvaNia_REINF_RecepcaoLote2_RecepcaoLoteReinf"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://nfe.svrs.rs.gov.br/ws/recepcaoevento/recepcaoevento4.asmx")>  _
        Public ReadOnly Property RalvaNia_RecepcaoEventoNFeSVRS_NFeRecepcaoEvento4() As String
            Get
                Return CType(Me("RalvaNia_RecepcaoEventoNFeSVRS_NFeRecepcaoEvento4"),String)
            End Get
        End Property
    End Class
End Namespace
