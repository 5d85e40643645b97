' Declares the fixed value sets and handler signatures used by the SIGEP and ServicosEnviarEvento
' service types. Each enum carries an XmlType namespace, so the XmlSerializer reads and writes its
' members as element text qualified by that namespace, and the member name itself is the value on
' the wire. The delegates only fix the (sender, e) shape a handler must have, and each one pairs
' with the argument type whose name shares its prefix. Nothing here holds state or needs calls in
' any order.
Option Strict Off
Option Explicit On

Imports System

Namespace SIGEP
    
    ''' <summary>
    ''' With no explicit values the members number 0 to 6 in declaration order. XML carries the
    ''' names, so renaming a member breaks reading and writing, while reordering changes only the
    ''' integers that code compares or stores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum categoriaServico
        
        ''' <summary>
        ''' As member 0, this is what a categoriaServico field holds before anything is assigned or
        ''' deserialized, so "no category" and "never set" look the same.
        ''' </summary>
        SEM_CATEGORIA
        
        PAC
        
        SEDEX
        
        CARTA_REGISTRADA
        
        SERVICO_COM_RESTRICAO
        
        REVERSO
        
        CARTA_CTR
    End Enum
    
    ''' <summary>
    ''' Desconhecido is 0 and so the default. When reading XML, the XmlSerializer throws on text
    ''' that matches none of these five names rather than mapping it to Desconhecido.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum statusCartao
        
        Desconhecido
        
        Normal
        
        Suspenso
        
        ''' <summary>
        ''' Cancelado also appears in statusObjetoPostal, but each enum scopes its own members, so
        ''' the two names never clash and must be qualified by their type.
        ''' </summary>
        Cancelado
        
        Irregular
    End Enum
    
    ''' <summary>
    ''' Ativo is 0 and Inativo is 1, the same layout as statusUsuario. They are still separate
    ''' types, so a value of one is not a value of the other without a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum statusGerente
        
        Ativo
        
        Inativo
    End Enum
    
    ''' <summary>
    ''' EmBranco is 0, so a postal object whose status was never set reads as EmBranco, not as
    ''' Postado or Cancelado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum statusObjetoPostal
        
        EmBranco
        
        Postado
        
        Cancelado
        
        Estorno
    End Enum
    
    ''' <summary>
    ''' The integers follow declaration order: Aberta 0, Fechada 1, Postada 2. Any numeric
    ''' comparison such as Postada &gt; Fechada depends on this order being kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum statusPlp
        
        Aberta
        
        Fechada
        
        Postada
    End Enum
    
    ''' <summary>
    ''' Ativo is the default (0). Inserting a member above it would change the default as well as
    ''' the stored integers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum statusUsuario
        
        Ativo
        
        Inativo
    End Enum
    
    ''' <summary>
    ''' There is no neutral zero member here, so an unassigned tipoBloqueio equals FRAUDE_BLOQUEIO
    ''' (0) and cannot be told apart from a real value of that member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum tipoBloqueio
        
        FRAUDE_BLOQUEIO
        
        EXTRAVIO_VAREJO_PRE_INDENIZADO
        
        EXTRAVIO_VAREJO_POS_INDENIZADO
        
        EXTRAVIO_CORPORATIVO
        
        INTERNACIONAL_LDI
    End Enum
    
    ''' <summary>
    ''' GerenteConta is 0 and therefore the default, and GerenteContaMaster is 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Enum tipoGerente
        
        GerenteConta
        
        GerenteContaMaster
    End Enum
    
End Namespace

Namespace ServicosEnviarEvento
    
    ''' <summary>
    ''' A Sub with parameters (Object, EnviarEventosCTECompletedEventArgs) can be attached with
    ''' AddressOf. The sender is the object that invokes the delegate, and e carries that call's
    ''' outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EnviarEventosCTECompletedEventHandler(ByVal sender As Object, ByVal e As EnviarEventosCTECompletedEventArgs)
    
    ''' <summary>
    ''' This differs from the handler above only in its argument type. The two are not
    ''' interchangeable, even though both take an Object followed by an argument object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EnviarEventosCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarEventosCompletedEventArgs)
End Namespace

Namespace SIGEP
    
    ''' <summary>
    ''' This block reopens SIGEP, and Visual Basic merges it with the earlier block, so these
    ''' delegates and the enums share one namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaContratoCompletedEventHandler(ByVal sender As Object, ByVal e As buscaContratoCompletedEventArgs)
    
    ''' <summary>
    ''' Like every .NET delegate this one is multicast. Invoking it runs each attached handler in
    ''' turn, and an exception from one handler stops the handlers after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaPagamentoEntregaCompletedEventHandler(ByVal sender As Object, ByVal e As buscaPagamentoEntregaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaServicosAdicionaisAtivosCompletedEventHandler(ByVal sender As Object, ByVal e As buscaServicosAdicionaisAtivosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaServicosCompletedEventHandler(ByVal sender As Object, ByVal e As buscaServicosCompletedEventArgs)
    
    ''' <summary>
    ''' Each handler type is bound to exactly one argument type, so a method written for
    ''' buscaServicosCompletedEventArgs cannot be attached here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaServicosValorDeclaradoCompletedEventHandler(ByVal sender As Object, ByVal e As buscaServicosValorDeclaradoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaServicosXServicosAdicionaisCompletedEventHandler(ByVal sender As Object, ByVal e As buscaServicosXServicosAdicionaisCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub buscaTarifaValeCompletedEventHandler(ByVal sender As Object, ByVal e As buscaTarifaValeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub calculaTarifaServicoCompletedEventHandler(ByVal sender As Object, ByVal e As calculaTarifaServicoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub cancelarObjetoCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarObjetoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub cancelarPedidoScolCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarPedidoScolCompletedEventArgs)
    
    ''' <summary>
    ''' A handler receives e typed as consultaCEPCompletedEventArgs, so it reads that call's data
    ''' without a cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub consultaCEPCompletedEventHandler(ByVal sender As Object, ByVal e As consultaCEPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub consultaSROCompletedEventHandler(ByVal sender As Object, ByVal e As consultaSROCompletedEventArgs)
    
    ''' <summary>
    ''' fechaPlp and fechaPlpVariosServicos have separate handler types, so one method cannot serve
    ''' both unless it takes a common base of their argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub fechaPlpCompletedEventHandler(ByVal sender As Object, ByVal e As fechaPlpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub fechaPlpVariosServicosCompletedEventHandler(ByVal sender As Object, ByVal e As fechaPlpVariosServicosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub geraDigitoVerificadorEtiquetasCompletedEventHandler(ByVal sender As Object, ByVal e As geraDigitoVerificadorEtiquetasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub getStatusCartaoPostagemCompletedEventHandler(ByVal sender As Object, ByVal e As getStatusCartaoPostagemCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub getStatusPLPCompletedEventHandler(ByVal sender As Object, ByVal e As getStatusPLPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub integrarUsuarioScolCompletedEventHandler(ByVal sender As Object, ByVal e As integrarUsuarioScolCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub obterClienteAtualizacaoCompletedEventHandler(ByVal sender As Object, ByVal e As obterClienteAtualizacaoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub obterEmbalagemLRSCompletedEventHandler(ByVal sender As Object, ByVal e As obterEmbalagemLRSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub solicitaEtiquetasCompletedEventHandler(ByVal sender As Object, ByVal e As solicitaEtiquetasCompletedEventArgs)
    
    ''' <summary>
    ''' With Option Strict Off, AddressOf still requires a method whose parameters convert to
    ''' (Object, solicitaPLPCompletedEventArgs). Relaxed delegate conversion also allows a Sub with
    ''' no parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub solicitaPLPCompletedEventHandler(ByVal sender As Object, ByVal e As solicitaPLPCompletedEventArgs)
    
    ''' <summary>
    ''' The sender arrives as Object, so a handler needing the invoking instance must cast it to
    ''' that type itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub solicitaXmlPlpCompletedEventHandler(ByVal sender As Object, ByVal e As solicitaXmlPlpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub solicitarPostagemScolCompletedEventHandler(ByVal sender As Object, ByVal e As solicitarPostagemScolCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub validaEtiquetaPLPCompletedEventHandler(ByVal sender As Object, ByVal e As validaEtiquetaPLPCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub validaPlpCompletedEventHandler(ByVal sender As Object, ByVal e As validaPlpCompletedEventArgs)
    
    ''' <summary>
    ''' validarPostagemReversa and validarPostagemSimultanea keep distinct argument types, so their
    ''' results are never confused at the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub validarPostagemReversaCompletedEventHandler(ByVal sender As Object, ByVal e As validarPostagemReversaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub validarPostagemSimultaneaCompletedEventHandler(ByVal sender As Object, ByVal e As validarPostagemSimultaneaCompletedEventArgs)
    
    ''' <summary>
    ''' This is the last handler in SIGEP. It follows the same (Object, matching argument type) rule
    ''' as all the others declared in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub verificaDisponibilidadeServicoCompletedEventHandler(ByVal sender As Object, ByVal e As verificaDisponibilidadeServicoCompletedEventArgs)
    
End Namespace
