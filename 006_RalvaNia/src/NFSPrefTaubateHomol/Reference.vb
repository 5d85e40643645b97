' Provides a SOAP client, ws_dcl, for the endpoint named in the application settings, together
' with the XML-serializable request and reply classes it exchanges. ws_dcl offers two operations,
' each callable synchronously or through an event-based asynchronous pattern. It also keeps a flag
' that decides whether moving the URL away from a local endpoint turns default credentials off.
' Callers fill an in_dectomados or in_movimentodecl object graph, pass it to the matching method,
' and get back an out_decltomados or out_movimentodecl whose Retorno, Protocolo and error members
' carry the server's answer. All data classes are field-backed properties mapped to elements in
' the "NFe" XML namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSPrefTaubateHomol
    
    ''' <summary>
    ''' Requests go through the base SoapHttpClientProtocol, which serializes the arguments
    ''' according to the method attributes below and posts them to Url under the ws_dclSoapBinding
    ''' binding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ws_dclSoapBinding", [Namespace]:="NFe")>  _
    Public Class ws_dcl
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback delegate is created on the first asynchronous call of its operation and
        ''' reused afterwards, so completions always route to that operation's own handler method.
        ''' </summary>
        Private SERVICOSTOMADOSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MOVIMENTO_DECLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local URL; while it is False the Url setter may turn default
        ''' credentials off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint is read from project settings, so changing that setting redirects both
            ' operations.
            Me.Url = Global.RalvaNia.My.MySettings.Default.RalvaNia_br_com_etransparencia_nfehomologacao_ws_dcl
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowed setter used on the line above also sets the flag to True, so it
                ' must be reset here; without this, a later move to a remote URL would keep
                ' default credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local URL counts as an explicit choice, so the Url setter never clears
                ' credentials for this instance; they keep the base default unless a caller
                ' changes them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so the credential rule below applies only when the
        ''' property is reached through a ws_dcl reference; a base-class reference sets the URL
        ''' without it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only for a move from a local URL to a non-local one
                ' while the flag is False. For example, moving from localhost port 8080 to a
                ' remote host turns them off, but the same move after a caller has set
                ' UseDefaultCredentials leaves them alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; a later
                    ' move back to a local URL does not turn credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads the old URL from MyBase.Url, so it has to run before this
                ' assignment.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice as explicit and
                ' disables the automatic clearing in the Url setter for the life of the instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from the completion callback only when at least one handler is attached.
        ''' </summary>
        Public Event SERVICOSTOMADOSCompleted As SERVICOSTOMADOSCompletedEventHandler
        
        Public Event MOVIMENTO_DECLCompleted As MOVIMENTO_DECLCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped. The argument goes inside a ws_dcl.SERVICOSTOMADOS element in
        ''' the NFe namespace with SOAP action NFeaction/AWS_DCL.SERVICOSTOMADOS, and the reply is
        ''' read from ws_dcl.SERVICOSTOMADOSResponse; these strings must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.SERVICOSTOMADOS", RequestElementName:="ws_dcl.SERVICOSTOMADOS", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.SERVICOSTOMADOSResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SERVICOSTOMADOS(<System.Xml.Serialization.XmlElementAttribute("In_dectomados")> ByVal In_dectomados As in_dectomados) As <System.Xml.Serialization.XmlElementAttribute("Out_decltomados")> out_decltomados
            ' Blocks until the reply arrives; a SOAP fault or transport failure surfaces as an
            ' exception from this call rather than as a returned value.
            Dim results() As Object = Me.Invoke("SERVICOSTOMADOS", New Object() {In_dectomados})
            ' Element 0 is the deserialized Out_decltomados element; it is Nothing if the reply
            ' did not contain that element.
            Return CType(results(0),out_decltomados)
        End Function
        
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados)
            ' Passes Nothing as the user state, so a completion handler cannot tell this call
            ' apart from other calls made the same way, and CancelAsync has no distinct token to
            ' target it.
            Me.SERVICOSTOMADOSAsync(In_dectomados, Nothing)
        End Sub
        
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados, ByVal userState As Object)
            ' A Nothing check keeps a single delegate per instance instead of building a new one
            ' on every call.
            If (Me.SERVICOSTOMADOSOperationCompleted Is Nothing) Then
                Me.SERVICOSTOMADOSOperationCompleted = AddressOf Me.OnSERVICOSTOMADOSOperationCompleted
            End If
            ' Returns at once; the base class sends the request and later calls the cached
            ' callback with the results, error, cancellation flag and user state.
            Me.InvokeAsync("SERVICOSTOMADOS", New Object() {In_dectomados}, Me.SERVICOSTOMADOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSERVICOSTOMADOSOperationCompleted(ByVal arg As Object)
            ' SERVICOSTOMADOSCompletedEvent is the hidden backing field that VB creates for the
            ' event; with no handler attached, the reply and any error are discarded silently.
            If (Not (Me.SERVICOSTOMADOSCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback delivers the argument as Object; the cast exposes the
                ' completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array and the error travel together, so a failed call still
                ' reaches the handler.
                RaiseEvent SERVICOSTOMADOSCompleted(Me, New SERVICOSTOMADOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as SERVICOSTOMADOS with its own element and action names; the parameter
        ''' and return element names In_movimentodecl and Out_movimentodecl differ in case from
        ''' their type names and must stay as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.MOVIMENTO_DECL", RequestElementName:="ws_dcl.MOVIMENTO_DECL", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.MOVIMENTO_DECLResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MOVIMENTO_DECL(<System.Xml.Serialization.XmlElementAttribute("In_movimentodecl")> ByVal In_movimentodecl As in_movimentodecl) As <System.Xml.Serialization.XmlElementAttribute("Out_movimentodecl")> out_movimentodecl
            ' Blocks like SERVICOSTOMADOS and propagates faults as exceptions.
            Dim results() As Object = Me.Invoke("MOVIMENTO_DECL", New Object() {In_movimentodecl})
            ' Element 0 holds the deserialized Out_movimentodecl reply, or Nothing if the reply
            ' did not contain it.
            Return CType(results(0),out_movimentodecl)
        End Function
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl)
            ' No user state is attached, so calls made through this overload cannot be told apart
            ' at completion.
            Me.MOVIMENTO_DECLAsync(In_movimentodecl, Nothing)
        End Sub
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl, ByVal userState As Object)
            ' Same lazy creation of the callback delegate as in SERVICOSTOMADOSAsync, kept
            ' separate per operation.
            If (Me.MOVIMENTO_DECLOperationCompleted Is Nothing) Then
                Me.MOVIMENTO_DECLOperationCompleted = AddressOf Me.OnMOVIMENTO_DECLOperationCompleted
            End If
            ' The request runs in the background; completion comes back through
            ' OnMOVIMENTO_DECLOperationCompleted.
            Me.InvokeAsync("MOVIMENTO_DECL", New Object() {In_movimentodecl}, Me.MOVIMENTO_DECLOperationCompleted, userState)
        End Sub
        
        Private Sub OnMOVIMENTO_DECLOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed, which also drops any error from
            ' this call.
            If (Not (Me.MOVIMENTO_DECLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and user state unchanged to
                ' subscribers.
                RaiseEvent MOVIMENTO_DECLCompleted(Me, New MOVIMENTO_DECLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base implementation, which cancels the pending call registered under
        ''' this userState unless that call has already completed.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as non-local, so default credentials are not switched on for it
            ' in the constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a string that is not an absolute
            ' URI, so a relative or malformed URL makes the constructor or the Url setter throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Local means host localhost in any letter case, compared ordinally, on port 1024 or
            ' above. For example, localhost:8080 returns True, while localhost on the default HTTP
            ' port 80, or a numeric loopback address, returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request root for SERVICOSTOMADOS; XmlSerializer writes each non-Nothing property as a child
    ''' element named after it and omits properties left as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="NFe")>  _
    Public Class in_dectomados
        
        Private loginField As in_dectomadosLogin
        
        Private movimentoField As in_dectomadosMovimento
        
        ''' <summary>
        ''' The property shares its name with its type, DeclaracaoTomados, which VB allows; inside
        ''' this class that name resolves to the property.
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
    
    ''' <summary>
    ''' Mapped to the XML type in_dectomados.Login, so on the wire it stays distinct from
    ''' in_movimentodeclLogin even though both hold the same two strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_dectomados.Login", [Namespace]:="NFe")>  _
    Public Class in_dectomadosLogin
        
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
    
    ''' <summary>
    ''' Reply of MOVIMENTO_DECL; unlike out_decltomados, its error is a single MensagemErro string
    ''' rather than a list of entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="NFe")>  _
    Public Class out_movimentodecl
        
        ''' <summary>
        ''' Any reply element that is absent leaves the matching field as Nothing, so callers must
        ''' test for Nothing before using Retorno, Protocolo or MensagemErro.
        ''' </summary>
        Private retornoField As String
        
        Private protocoloField As String
        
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
    
    ''' <summary>
    ''' Ano and Mes are value types, so XmlSerializer always writes them, as 0 when unset; the
    ''' string fields are sent only when they are not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_movimentodecl.Movimento", [Namespace]:="NFe")>  _
    Public Class in_movimentodeclMovimento
        
        Private operacaoField As String
        
        ''' <summary>
        ''' A Short holds only -32768 to 32767, and assigning a wider value outside that range
        ''' cannot be stored.
        ''' </summary>
        Private anoField As Short
        
        ''' <summary>
        ''' An SByte holds only -128 to 127, so a value outside that range cannot be stored.
        ''' </summary>
        Private mesField As SByte
        
        ''' <summary>
        ''' Both Possui fields are free strings; nothing in this class limits which values are sent.
        ''' </summary>
        Private possuiServicosPrestadosField As String
        
        Private possuiServicosTomadosField As String
        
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
    
    ''' <summary>
    ''' Same two strings as in_dectomadosLogin, but mapped to the XML type in_movimentodecl.Login.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_movimentodecl.Login", [Namespace]:="NFe")>  _
    Public Class in_movimentodeclLogin
        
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
    
    ''' <summary>
    ''' Request root for MOVIMENTO_DECL; it carries only Login and Movimento, with no declaration
    ''' body like the one in in_dectomados.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="NFe")>  _
    Public Class in_movimentodecl
        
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
    
    ''' <summary>
    ''' One entry of out_decltomados.Mensagens; IdentificadorNota is a Long value type, so an entry
    ''' without that element deserializes with 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="out_decltomados.MensagemErro", [Namespace]:="NFe")>  _
    Public Class out_decltomadosMensagemErro
        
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
    
    ''' <summary>
    ''' Reply of SERVICOSTOMADOS; Retorno and Protocolo stay Nothing when the reply omits them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="NFe")>  _
    Public Class out_decltomados
        
        Private retornoField As String
        
        Private protocoloField As String
        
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
        ''' Read from a Mensagens wrapper element containing MensagemErro children. The property
        ''' stays Nothing when the wrapper is absent, and IsNullable False means Nothing entries are
        ''' never written as nil elements.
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
    
    ''' <summary>
    ''' Three Long counters that nothing here computes; they are sent as set, and as 0 by default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.RegistroTotalizacao", [Namespace]:="NFe")>  _
    Public Class DeclaracaoTomadosRegistroTotalizacao
        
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
    
    ''' <summary>
    ''' Amounts are Double, so decimal fractions such as 0.1 are held only approximately. Nothing
    ''' here derives BaseCalculo or ISSDevido from ValorNota, ValorDeducao and AliqISS, so callers
    ''' must supply each value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.Servico", [Namespace]:="NFe")>  _
    Public Class DeclaracaoTomadosNotaServico
        
        Private codigoServicoField As String
        
        ''' <summary>
        ''' Being value types, every Double in this class is always serialized, as 0 when never
        ''' assigned.
        ''' </summary>
        Private valorNotaField As Double
        
        Private valorDeducaoField As Double
        
        Private baseCalculoField As Double
        
        Private aliqISSField As Double
        
        Private iSSDevidoField As Double
        
        Private iSSRetidoField As Double
        
        ''' <summary>
        ''' Observacao is the only optional text here; as a string it is omitted when left as
        ''' Nothing.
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
    
    ''' <summary>
    ''' Wraps the single Integer CodIbgeMunPrestacao, which is written as 0 when never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.LocalPrestacaoServico", [Namespace]:="NFe")>  _
    Public Class DeclaracaoTomadosNotaLocalPrestacaoServico
        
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
    
    ''' <summary>
    ''' Nine of the ten fields are strings, which keeps leading zeros in Cep and CpfCnpjPrestador
    ''' that a numeric type would drop; CodIbgeMunicipio is an Integer and is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.DadosPrestador", [Namespace]:="NFe")>  _
    Public Class DeclaracaoTomadosNotaDadosPrestador
        
        ''' <summary>
        ''' TipoPessoa is a free string; nothing in this class ties it to the format of
        ''' CpfCnpjPrestador.
        ''' </summary>
        Private tipoPessoaField As String
        
        Private cpfCnpjPrestadorField As String
        
        Private razaoSocialField As String
        
        Private inscricaoMunicipalField As String
        
        Private cepField As String
        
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
    
End Namespace
