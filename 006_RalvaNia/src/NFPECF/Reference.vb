' Client for a SOAP 1.2 file service with three operations. Enviar and Retificar each send a file
' name, the file content as a string, a Boolean and a free-text note, and return a string.
' Consultar sends one protocol string and returns a string. Every call carries an Autenticacao
' header, which the caller fills before calling. The header's values are sent as XML attributes
' and, unlike an InOut header, are not read back from the reply. Each operation has a blocking
' form and an Async form that reports through its own Completed event. As in the other service
' clients, the shadowed Url and UseDefaultCredentials share a flag, so automatic localhost
' credentials are dropped when the address turns remote.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFPECF
    
    ''' <summary>
    ''' The Soap12 binding in the service namespace. Each operation's SOAPAction is that namespace
    ''' followed by the operation name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ArquivoCFSoap12", [Namespace]:="https://www.nfp.sp.gov.br/ws")>  _
    Public Class ArquivoCF
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Header sent with every operation. Its direction is the default (request only), so the
        ''' server's reply never overwrites it.
        ''' </summary>
        Private autenticacaoValueField As Autenticacao
        
        ''' <summary>
        ''' EnviarOperationCompleted, RetificarOperationCompleted and ConsultarOperationCompleted
        ''' are separate callbacks. Each is created on that operation's first async call, so
        ''' completions are routed to the matching event.
        ''' </summary>
        Private EnviarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetificarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller set UseDefaultCredentials. Only while False may the Url
        ''' setter turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Fixed to SOAP 1.2 to match the binding. Changing it would send a different envelope
            ' and content type.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The address comes from application settings and passes through the shadowed Url
            ' setter.
            Me.Url = My.MySettings.Default.RalvaNia_NFPECF_ArquivoCF
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting address, the current credentials setting is treated as
                ' final from the start.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Assign before calling any operation, because every method attaches this header.
        ''' </summary>
        Public Property AutenticacaoValue() As Autenticacao
            Get
                Return Me.autenticacaoValueField
            End Get
            Set
                Me.autenticacaoValueField = value
            End Set
        End Property
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Bypasses the shadowed setter so the flag remains False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the assigned value equals the current one.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each operation raises its own event type, carrying a typed Result property for its
        ''' reply.
        ''' </summary>
        Public Event EnviarCompleted As EnviarCompletedEventHandler
        
        Public Event RetificarCompleted As RetificarCompletedEventHandler
        
        Public Event ConsultarCompleted As ConsultarCompletedEventHandler
        
        ''' <summary>
        ''' With the Wrapped style, the four parameters become child elements of an Enviar element
        ''' in the request namespace, and the reply's single child becomes the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AutenticacaoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.nfp.sp.gov.br/ws/Enviar", RequestNamespace:="https://www.nfp.sp.gov.br/ws", ResponseNamespace:="https://www.nfp.sp.gov.br/ws", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Enviar(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String) As String
            ' Parameters must be in the same order as the method signature, since they map to the
            ' wrapped elements by position. A server fault surfaces as an exception from Invoke.
            Dim results() As Object = Me.Invoke("Enviar", New Object() {NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes})
            ' The reply is returned as a plain string. It is not parsed here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnviarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String)
            Me.EnviarAsync(NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately. The outcome arrives later through EnviarCompleted.
        ''' </summary>
        Public Overloads Sub EnviarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String, ByVal userState As Object)
            ' The delegate is built on the first call and reused for later EnviarAsync calls.
            If (Me.EnviarOperationCompleted Is Nothing) Then
                Me.EnviarOperationCompleted = AddressOf Me.OnEnviarOperationCompleted
            End If
            ' The userState tags this call so CancelAsync can target it and handlers can tell
            ' concurrent calls apart.
            Me.InvokeAsync("Enviar", New Object() {NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes}, Me.EnviarOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviarOperationCompleted(ByVal arg As Object)
            ' If no one handles EnviarCompleted, the reply and any error are discarded.
            If (Not (Me.EnviarCompletedEvent) Is Nothing) Then
                ' The base class always completes with InvokeCompletedEventArgs, so this cast
                ' matches what InvokeAsync produces.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarCompleted(Me, New EnviarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters and header as Enviar, but uses its own SOAPAction and wrapper
        ''' element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AutenticacaoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.nfp.sp.gov.br/ws/Retificar", RequestNamespace:="https://www.nfp.sp.gov.br/ws", ResponseNamespace:="https://www.nfp.sp.gov.br/ws", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Retificar(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String) As String
            ' The four values are sent in signature order as children of the Retificar element.
            ' The string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("Retificar", New Object() {NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RetificarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String)
            Me.RetificarAsync(NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same asynchronous pattern as EnviarAsync, with its own cached callback and
        ''' RetificarCompleted event.
        ''' </summary>
        Public Overloads Sub RetificarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String, ByVal userState As Object)
            If (Me.RetificarOperationCompleted Is Nothing) Then
                Me.RetificarOperationCompleted = AddressOf Me.OnRetificarOperationCompleted
            End If
            Me.InvokeAsync("Retificar", New Object() {NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes}, Me.RetificarOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetificarOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion is ignored.
            If (Not (Me.RetificarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetificarCompleted(Me, New RetificarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Consultar sends only a Protocolo value inside the wrapper element, along with the same
        ''' authentication header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AutenticacaoValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.nfp.sp.gov.br/ws/Consultar", RequestNamespace:="https://www.nfp.sp.gov.br/ws", ResponseNamespace:="https://www.nfp.sp.gov.br/ws", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Consultar(ByVal Protocolo As String) As String
            ' A single-element argument array, because the operation has one parameter.
            Dim results() As Object = Me.Invoke("Consultar", New Object() {Protocolo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarAsync(ByVal Protocolo As String)
            Me.ConsultarAsync(Protocolo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result is reported through ConsultarCompleted. The callback is created on the first
        ''' call.
        ''' </summary>
        Public Overloads Sub ConsultarAsync(ByVal Protocolo As String, ByVal userState As Object)
            If (Me.ConsultarOperationCompleted Is Nothing) Then
                Me.ConsultarOperationCompleted = AddressOf Me.OnConsultarOperationCompleted
            End If
            Me.InvokeAsync("Consultar", New Object() {Protocolo}, Me.ConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarOperationCompleted(ByVal arg As Object)
            ' Only subscribed handlers see the outcome. Otherwise it is dropped.
            If (Not (Me.ConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCompleted(Me, New ConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same userState passed to the Async call selects which pending request to cancel.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty counts as remote, which keeps these strings out of the Uri
            ' constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for strings that are not absolute addresses, so a bad
            ' setting fails in the constructor's first address check.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Authentication header serialized in the service namespace. IsNullable False keeps a nil root
    ''' element from being written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5483"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.nfp.sp.gov.br/ws"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://www.nfp.sp.gov.br/ws", IsNullable:=false)>  _
    Public Class Autenticacao
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' The four declared values are written as attributes of the header element rather than as
        ''' child elements.
        ''' </summary>
        Private cNPJField As String
        
        ''' <summary>
        ''' A Byte, so only 0 to 255 can be sent. When left unset it is 0, not absent.
        ''' </summary>
        Private categoriaUsuarioField As Byte
        
        Private senhaField As String
        
        Private usuarioField As String
        
        Private anyAttrField() As System.Xml.XmlAttribute
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Return Me.cNPJField
            End Get
            Set
                Me.cNPJField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CategoriaUsuario() As Byte
            Get
                Return Me.categoriaUsuarioField
            End Get
            Set
                Me.categoriaUsuarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as an attribute on every call's header. The message holds whatever text is assigned
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Senha() As String
            Get
                Return Me.senhaField
            End Get
            Set
                Me.senhaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carries any attributes on the header element that are not among the four declared ones.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Created only by the completion callback. The raw results array is kept, and the base
        ''' class holds error, cancellation and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call, so reading Result in a handler needs a
                ' prior check of Error or Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the string reply, the same value the blocking Enviar returns.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
