' Declares, in the NFSPrefTaubateProd namespace, the XML-serializable request and response classes
' for the SERVICOSTOMADOS and MOVIMENTO_DECL operations, together with the ws_dcl SOAP client that
' sends them. SERVICOSTOMADOS takes an in_dectomados (Login, Movimento and DeclaracaoTomados) and
' returns an out_decltomados with Retorno, Protocolo and per-note messages. MOVIMENTO_DECL takes
' an in_movimentodecl (Login and Movimento) and returns an out_movimentodecl with a single error
' text. XmlSerializer maps each class to a type in the "NFe" namespace, using dotted TypeName
' values for nested parts such as DeclaracaoTomados.Nota.Servico. The client reads its endpoint
' from application settings and keeps its Url and credential properties in step through a shared
' flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSPrefTaubateProd
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="NFe")>  _
    Partial Public Class in_dectomados
        
        ''' <summary>
        ''' Root of the SERVICOSTOMADOS request. Each of its three parts is written as a child
        ''' element, and any part left as Nothing is omitted.
        ''' </summary>
        Private loginField As in_dectomadosLogin
        
        Private movimentoField As in_dectomadosMovimento
        
        ''' <summary>
        ''' Carries the notes and the totalization record; leaving it Nothing omits the whole
        ''' declaration element from the request.
        ''' </summary>
        Private declaracaoTomadosField As DeclaracaoTomados
        
        Public Property Login() As in_dectomadosLogin
            Get
                Return Me.loginField
            End Get
            Set
                Me.loginField = value
            End Set
        End Property
        
        Public Property Movimento() As in_dectomadosMovimento
            Get
                Return Me.movimentoField
            End Get
            Set
                Me.movimentoField = value
            End Set
        End Property
        
        Public Property DeclaracaoTomados() As DeclaracaoTomados
            Get
                Return Me.declaracaoTomadosField
            End Get
            Set
                Me.declaracaoTomadosField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_dectomados.Login", Namespace:="NFe")>  _
    Partial Public Class in_dectomadosLogin
        
        ''' <summary>
        ''' Both codes are written as plain element text; this class does not check their format or
        ''' length.
        ''' </summary>
        Private codigoUsuarioField As String
        
        Private codigoContribuinteField As String
        
        Public Property CodigoUsuario() As String
            Get
                Return Me.codigoUsuarioField
            End Get
            Set
                Me.codigoUsuarioField = value
            End Set
        End Property
        
        Public Property CodigoContribuinte() As String
            Get
                Return Me.codigoContribuinteField
            End Get
            Set
                Me.codigoContribuinteField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.DadosNota", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNotaDadosNota
        
        ''' <summary>
        ''' The two dates are strings written verbatim, so their format is entirely the caller's
        ''' responsibility.
        ''' </summary>
        Private dataEmissaoField As String
        
        Private dataPrestacaoServicoField As String
        
        Private tipoNFField As String
        
        Private serieField As String
        
        ''' <summary>
        ''' Numero and RpsNumero are Integer with no Specified member, so they are always
        ''' serialized; an unset note sends 0 for each.
        ''' </summary>
        Private numeroField As Integer
        
        ''' <summary>
        ''' SByte, so values are limited to -128 to 127 and are written as plain decimal text.
        ''' </summary>
        Private situacaoField As SByte
        
        Private rpsSerieField As String
        
        Private rpsNumeroField As Integer
        
        Public Property DataEmissao() As String
            Get
                Return Me.dataEmissaoField
            End Get
            Set
                Me.dataEmissaoField = value
            End Set
        End Property
        
        Public Property DataPrestacaoServico() As String
            Get
                Return Me.dataPrestacaoServicoField
            End Get
            Set
                Me.dataPrestacaoServicoField = value
            End Set
        End Property
        
        Public Property TipoNF() As String
            Get
                Return Me.tipoNFField
            End Get
            Set
                Me.tipoNFField = value
            End Set
        End Property
        
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        Public Property Numero() As Integer
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        Public Property Situacao() As SByte
            Get
                Return Me.situacaoField
            End Get
            Set
                Me.situacaoField = value
            End Set
        End Property
        
        Public Property RpsSerie() As String
            Get
                Return Me.rpsSerieField
            End Get
            Set
                Me.rpsSerieField = value
            End Set
        End Property
        
        Public Property RpsNumero() As Integer
            Get
                Return Me.rpsNumeroField
            End Get
            Set
                Me.rpsNumeroField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.DadosPrestador", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNotaDadosPrestador
        
        ''' <summary>
        ''' These provider fields are strings. A Nothing value drops its element, so optional parts
        ''' such as the address complement can be left unset.
        ''' </summary>
        Private tipoPessoaField As String
        
        Private cpfCnpjPrestadorField As String
        
        Private razaoSocialField As String
        
        Private inscricaoMunicipalField As String
        
        Private cepField As String
        
        ''' <summary>
        ''' Integer, so unlike the neighbouring strings it is always written, as 0 when unset.
        ''' </summary>
        Private codIbgeMunicipioField As Integer
        
        Private logradouroField As String
        
        Private numeroEnderecoField As String
        
        Private complementoEnderecoField As String
        
        Private bairroField As String
        
        Public Property TipoPessoa() As String
            Get
                Return Me.tipoPessoaField
            End Get
            Set
                Me.tipoPessoaField = value
            End Set
        End Property
        
        Public Property CpfCnpjPrestador() As String
            Get
                Return Me.cpfCnpjPrestadorField
            End Get
            Set
                Me.cpfCnpjPrestadorField = value
            End Set
        End Property
        
        Public Property RazaoSocial() As String
            Get
                Return Me.razaoSocialField
            End Get
            Set
                Me.razaoSocialField = value
            End Set
        End Property
        
        Public Property InscricaoMunicipal() As String
            Get
                Return Me.inscricaoMunicipalField
            End Get
            Set
                Me.inscricaoMunicipalField = value
            End Set
        End Property
        
        Public Property Cep() As String
            Get
                Return Me.cepField
            End Get
            Set
                Me.cepField = value
            End Set
        End Property
        
        Public Property CodIbgeMunicipio() As Integer
            Get
                Return Me.codIbgeMunicipioField
            End Get
            Set
                Me.codIbgeMunicipioField = value
            End Set
        End Property
        
        Public Property Logradouro() As String
            Get
                Return Me.logradouroField
            End Get
            Set
                Me.logradouroField = value
            End Set
        End Property
        
        Public Property NumeroEndereco() As String
            Get
                Return Me.numeroEnderecoField
            End Get
            Set
                Me.numeroEnderecoField = value
            End Set
        End Property
        
        Public Property ComplementoEndereco() As String
            Get
                Return Me.complementoEnderecoField
            End Get
            Set
                Me.complementoEnderecoField = value
            End Set
        End Property
        
        Public Property Bairro() As String
            Get
                Return Me.bairroField
            End Get
            Set
                Me.bairroField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.LocalPrestacaoServico", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNotaLocalPrestacaoServico
        
        ''' <summary>
        ''' The only field of this part. It is always serialized, so an instance that is attached
        ''' but never filled still sends 0.
        ''' </summary>
        Private codIbgeMunPrestacaoField As Integer
        
        Public Property CodIbgeMunPrestacao() As Integer
            Get
                Return Me.codIbgeMunPrestacaoField
            End Get
            Set
                Me.codIbgeMunPrestacaoField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.Servico", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNotaServico
        
        ''' <summary>
        ''' The service code is a string passed through unchanged.
        ''' </summary>
        Private codigoServicoField As String
        
        ''' <summary>
        ''' Amounts are Double and are written by XmlConvert in invariant culture, so 1234.5 goes
        ''' out as "1234.5" whatever the machine's decimal separator. This class never derives one
        ''' amount from another, so BaseCalculo and ISSDevido hold whatever the caller set.
        ''' </summary>
        Private valorNotaField As Double
        
        Private valorDeducaoField As Double
        
        Private baseCalculoField As Double
        
        ''' <summary>
        ''' AliqISS is stored and sent exactly as given; nothing here converts between a percentage
        ''' and a fraction.
        ''' </summary>
        Private aliqISSField As Double
        
        Private iSSDevidoField As Double
        
        Private iSSRetidoField As Double
        
        ''' <summary>
        ''' A Nothing value leaves the Observacao element out of the request.
        ''' </summary>
        Private observacaoField As String
        
        Public Property CodigoServico() As String
            Get
                Return Me.codigoServicoField
            End Get
            Set
                Me.codigoServicoField = value
            End Set
        End Property
        
        Public Property ValorNota() As Double
            Get
                Return Me.valorNotaField
            End Get
            Set
                Me.valorNotaField = value
            End Set
        End Property
        
        Public Property ValorDeducao() As Double
            Get
                Return Me.valorDeducaoField
            End Get
            Set
                Me.valorDeducaoField = value
            End Set
        End Property
        
        Public Property BaseCalculo() As Double
            Get
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
            End Set
        End Property
        
        Public Property AliqISS() As Double
            Get
                Return Me.aliqISSField
            End Get
            Set
                Me.aliqISSField = value
            End Set
        End Property
        
        Public Property ISSDevido() As Double
            Get
                Return Me.iSSDevidoField
            End Get
            Set
                Me.iSSDevidoField = value
            End Set
        End Property
        
        Public Property ISSRetido() As Double
            Get
                Return Me.iSSRetidoField
            End Get
            Set
                Me.iSSRetidoField = value
            End Set
        End Property
        
        Public Property Observacao() As String
            Get
                Return Me.observacaoField
            End Get
            Set
                Me.observacaoField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.RegistroTotalizacao", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosRegistroTotalizacao
        
        ''' <summary>
        ''' The three counts are Long and always serialized, so an instance with unset counts sends
        ''' 0 for each.
        ''' </summary>
        Private qtdNfeIncluidasField As Long
        
        Private qtdNfeAlteradasField As Long
        
        Private qtdNfeExcluidasField As Long
        
        Public Property QtdNfeIncluidas() As Long
            Get
                Return Me.qtdNfeIncluidasField
            End Get
            Set
                Me.qtdNfeIncluidasField = value
            End Set
        End Property
        
        Public Property QtdNfeAlteradas() As Long
            Get
                Return Me.qtdNfeAlteradasField
            End Get
            Set
                Me.qtdNfeAlteradasField = value
            End Set
        End Property
        
        Public Property QtdNfeExcluidas() As Long
            Get
                Return Me.qtdNfeExcluidasField
            End Get
            Set
                Me.qtdNfeExcluidasField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="NFe")>  _
    Partial Public Class out_movimentodecl
        
        ''' <summary>
        ''' Response of MOVIMENTO_DECL. The deserializer fills each string from the matching element
        ''' and leaves it Nothing when the element is absent, so callers should test for Nothing
        ''' before use.
        ''' </summary>
        Private retornoField As String
        
        Private protocoloField As String
        
        ''' <summary>
        ''' A single error text, whereas out_decltomados returns a list of per-note messages.
        ''' </summary>
        Private mensagemErroField As String
        
        Public Property Retorno() As String
            Get
                Return Me.retornoField
            End Get
            Set
                Me.retornoField = value
            End Set
        End Property
        
        Public Property Protocolo() As String
            Get
                Return Me.protocoloField
            End Get
            Set
                Me.protocoloField = value
            End Set
        End Property
        
        Public Property MensagemErro() As String
            Get
                Return Me.mensagemErroField
            End Get
            Set
                Me.mensagemErroField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_movimentodecl.Movimento", Namespace:="NFe")>  _
    Partial Public Class in_movimentodeclMovimento
        
        ''' <summary>
        ''' Operacao, PossuiServicosPrestados and PossuiServicosTomados are free strings; this class
        ''' does not check which codes are accepted.
        ''' </summary>
        Private operacaoField As String
        
        ''' <summary>
        ''' Ano is Short (at most 32767) and Mes is SByte (at most 127). Both are always serialized,
        ''' so an unset period goes out as 0 and 0.
        ''' </summary>
        Private anoField As Short
        
        Private mesField As SByte
        
        Private possuiServicosPrestadosField As String
        
        Private possuiServicosTomadosField As String
        
        ''' <summary>
        ''' The responsible-person fields are strings written verbatim; a Nothing value omits its
        ''' element.
        ''' </summary>
        Private cpfResponsavelField As String
        
        Private nomeResponsavelField As String
        
        Private eMailResponsavelField As String
        
        Public Property Operacao() As String
            Get
                Return Me.operacaoField
            End Get
            Set
                Me.operacaoField = value
            End Set
        End Property
        
        Public Property Ano() As Short
            Get
                Return Me.anoField
            End Get
            Set
                Me.anoField = value
            End Set
        End Property
        
        Public Property Mes() As SByte
            Get
                Return Me.mesField
            End Get
            Set
                Me.mesField = value
            End Set
        End Property
        
        Public Property PossuiServicosPrestados() As String
            Get
                Return Me.possuiServicosPrestadosField
            End Get
            Set
                Me.possuiServicosPrestadosField = value
            End Set
        End Property
        
        Public Property PossuiServicosTomados() As String
            Get
                Return Me.possuiServicosTomadosField
            End Get
            Set
                Me.possuiServicosTomadosField = value
            End Set
        End Property
        
        Public Property CpfResponsavel() As String
            Get
                Return Me.cpfResponsavelField
            End Get
            Set
                Me.cpfResponsavelField = value
            End Set
        End Property
        
        Public Property NomeResponsavel() As String
            Get
                Return Me.nomeResponsavelField
            End Get
            Set
                Me.nomeResponsavelField = value
            End Set
        End Property
        
        Public Property EMailResponsavel() As String
            Get
                Return Me.eMailResponsavelField
            End Get
            Set
                Me.eMailResponsavelField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_movimentodecl.Login", Namespace:="NFe")>  _
    Partial Public Class in_movimentodeclLogin
        
        ''' <summary>
        ''' Same two members as in_dectomadosLogin, but bound to its own schema type name,
        ''' in_movimentodecl.Login. An instance of one class cannot be passed where the other is
        ''' expected.
        ''' </summary>
        Private codigoUsuarioField As String
        
        Private codigoContribuinteField As String
        
        Public Property CodigoUsuario() As String
            Get
                Return Me.codigoUsuarioField
            End Get
            Set
                Me.codigoUsuarioField = value
            End Set
        End Property
        
        Public Property CodigoContribuinte() As String
            Get
                Return Me.codigoContribuinteField
            End Get
            Set
                Me.codigoContribuinteField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="NFe")>  _
    Partial Public Class in_movimentodecl
        
        ''' <summary>
        ''' Root of the MOVIMENTO_DECL request; Login and Movimento become its two child elements.
        ''' </summary>
        Private loginField As in_movimentodeclLogin
        
        Private movimentoField As in_movimentodeclMovimento
        
        Public Property Login() As in_movimentodeclLogin
            Get
                Return Me.loginField
            End Get
            Set
                Me.loginField = value
            End Set
        End Property
        
        Public Property Movimento() As in_movimentodeclMovimento
            Get
                Return Me.movimentoField
            End Get
            Set
                Me.movimentoField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="out_decltomados.MensagemErro", Namespace:="NFe")>  _
    Partial Public Class out_decltomadosMensagemErro
        
        ''' <summary>
        ''' The Long key of the note this message refers to. The request note class has a property
        ''' with the same name and type.
        ''' </summary>
        Private identificadorNotaField As Long
        
        Private mensagemField As String
        
        Public Property IdentificadorNota() As Long
            Get
                Return Me.identificadorNotaField
            End Get
            Set
                Me.identificadorNotaField = value
            End Set
        End Property
        
        Public Property Mensagem() As String
            Get
                Return Me.mensagemField
            End Get
            Set
                Me.mensagemField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="NFe")>  _
    Partial Public Class out_decltomados
        
        ''' <summary>
        ''' Response of SERVICOSTOMADOS. Retorno and Protocolo stay Nothing when their elements are
        ''' absent from the reply.
        ''' </summary>
        Private retornoField As String
        
        Private protocoloField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply has no Mensagens element, so callers must check before
        ''' iterating. An empty Mensagens element yields a zero-length array.
        ''' </summary>
        Private mensagensField() As out_decltomadosMensagemErro
        
        Public Property Retorno() As String
            Get
                Return Me.retornoField
            End Get
            Set
                Me.retornoField = value
            End Set
        End Property
        
        Public Property Protocolo() As String
            Get
                Return Me.protocoloField
            End Get
            Set
                Me.protocoloField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each MensagemErro child inside Mensagens becomes one array entry, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("MensagemErro", IsNullable:=false)>  _
        Public Property Mensagens() As out_decltomadosMensagemErro()
            Get
                Return Me.mensagensField
            End Get
            Set
                Me.mensagensField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ws_dclSoapBinding", [Namespace]:="NFe")>  _
    Partial Public Class ws_dcl
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback delegates used by the Async methods. Each is created on its first use and then
        ''' reused.
        ''' </summary>
        Private SERVICOSTOMADOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MOVIMENTO_DECLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the configured endpoint
        ''' is not a localhost one. While it is false, the Url setter may switch default credentials
        ''' off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order matters. The Url is assigned first so that the local check sees the configured
        ''' value. The flag is then reset after UseDefaultCredentials, whose setter turns it on.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter, so the credential rule runs on this first
            ' assignment too.
            Me.Url = My.MySettings.Default.RalvaNia_NFSPrefTaubateProd_ws_dcl
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Default credentials are switched on only for a localhost endpoint on port 1024
                ' or above.
                Me.UseDefaultCredentials = true
                ' Undoes the flag set by the property above, marking the credentials as a
                ' constructor default that a later Url change may reverse.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint marks credentials as settled, so later Url changes never
                ' alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url so that the credential check runs when the endpoint changes
        ''' through this class. Code holding the object as the base type reaches the base property
        ''' and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so this automatic change does not set the flag.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored after the check because the check has to read the old value
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows as well; an assignment made through a base-type reference does not set the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment, even of the current value, keeps the Url setter from
                ' changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion callbacks. Reading the event arguments' Result throws if the
        ''' call failed or was cancelled.
        ''' </summary>
        Public Event SERVICOSTOMADOSCompleted As SERVICOSTOMADOSCompletedEventHandler
        
        Public Event MOVIMENTO_DECLCompleted As MOVIMENTO_DECLCompletedEventHandler
        
        ''' <summary>
        ''' Invoke reads this attribute from the method named in its first argument to build the
        ''' wrapped literal envelope, the SOAP action and the response element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.SERVICOSTOMADOS", RequestElementName:="ws_dcl.SERVICOSTOMADOS", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.SERVICOSTOMADOSResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SERVICOSTOMADOS(ByVal In_dectomados As in_dectomados) As <System.Xml.Serialization.XmlElementAttribute("Out_decltomados")> out_decltomados
            ' Blocks until the reply arrives. A SOAP fault surfaces as SoapException; a transport
            ' failure surfaces as WebException.
            Dim results() As Object = Me.Invoke("SERVICOSTOMADOS", New Object() {In_dectomados})
            ' results(0) is the deserialized Out_decltomados element.
            Return CType(results(0),out_decltomados)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados)
            Me.SERVICOSTOMADOSAsync(In_dectomados, Nothing)
        End Sub
        
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados, ByVal userState As Object)
            ' The delegate is created once and reused for every later asynchronous call.
            If (Me.SERVICOSTOMADOSOperationCompleted Is Nothing) Then
                Me.SERVICOSTOMADOSOperationCompleted = AddressOf Me.OnSERVICOSTOMADOSOperationCompleted
            End If
            ' Returns immediately. When the reply arrives, the callback is posted to the
            ' synchronization context that was current at this call, so a UI caller receives the
            ' event on its own thread.
            Me.InvokeAsync("SERVICOSTOMADOS", New Object() {In_dectomados}, Me.SERVICOSTOMADOSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs from the runtime. Its Results, Error, Cancelled and
        ''' UserState are copied into the typed event arguments.
        ''' </summary>
        Private Sub OnSERVICOSTOMADOSOperationCompleted(ByVal arg As Object)
            ' SERVICOSTOMADOSCompletedEvent is the backing field VB creates for the event. With no
            ' handler attached, the result is dropped without building event arguments.
            If (Not (Me.SERVICOSTOMADOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SERVICOSTOMADOSCompleted(Me, New SERVICOSTOMADOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same envelope rules as SERVICOSTOMADOS, with the MOVIMENTO_DECL action and element
        ''' names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.MOVIMENTO_DECL", RequestElementName:="ws_dcl.MOVIMENTO_DECL", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.MOVIMENTO_DECLResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MOVIMENTO_DECL(ByVal In_movimentodecl As in_movimentodecl) As <System.Xml.Serialization.XmlElementAttribute("Out_movimentodecl")> out_movimentodecl
            ' Blocks like SERVICOSTOMADOS; results(0) is the deserialized Out_movimentodecl
            ' element.
            Dim results() As Object = Me.Invoke("MOVIMENTO_DECL", New Object() {In_movimentodecl})
            Return CType(results(0),out_movimentodecl)
        End Function
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl)
            Me.MOVIMENTO_DECLAsync(In_movimentodecl, Nothing)
        End Sub
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl, ByVal userState As Object)
            ' The delegate is created on first use and shared by every later call.
            If (Me.MOVIMENTO_DECLOperationCompleted Is Nothing) Then
                Me.MOVIMENTO_DECLOperationCompleted = AddressOf Me.OnMOVIMENTO_DECLOperationCompleted
            End If
            ' userState comes back in the event arguments and identifies this call to CancelAsync.
            Me.InvokeAsync("MOVIMENTO_DECL", New Object() {In_movimentodecl}, Me.MOVIMENTO_DECLOperationCompleted, userState)
        End Sub
        
        Private Sub OnMOVIMENTO_DECLOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is discarded.
            If (Not (Me.MOVIMENTO_DECLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MOVIMENTO_DECLCompleted(Me, New MOVIMENTO_DECLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with the
        ''' same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the default-credentials rule used by the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance returns false before a Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
