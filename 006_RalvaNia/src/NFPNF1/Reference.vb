' SOAP 1.2 client for a remote service with two operations: Enviar sends a named file's content
' with notes, and Consultar looks something up by a protocol string. Each operation can be called
' synchronously or asynchronously. Every call attaches whatever Autenticacao object
' AutenticacaoValue holds at that moment as a SOAP header. Asynchronous calls go through one
' lazily cached callback per operation, which repackages the framework's InvokeCompletedEventArgs
' into the matching CompletedEventArgs class and raises the event. The constructor and the Url and
' UseDefaultCredentials setters share a flag so that default credentials, switched on
' automatically for a localhost endpoint, are switched off when the URL later moves to another
' host.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFPNF1
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ArquivoNF_Mod1Soap12", [Namespace]:="https://www.nfp.sp.gov.br/ws")>  _
    Public Class ArquivoNF_Mod1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the header; the SoapHeaderAttribute on Enviar and Consultar finds it
        ''' by the member name AutenticacaoValue, so renaming the property breaks header sending.
        ''' </summary>
        Private autenticacaoValueField As Autenticacao
        
        ''' <summary>
        ''' Created on the first EnviarAsync call and reused by every later one, so all pending
        ''' Enviar calls complete through the same method.
        ''' </summary>
        Private EnviarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned default credentials on for a local
        ''' endpoint; any explicit assignment, or a non-local starting URL, sets it true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' Goes through the shadowed Url setter below; MyBase.Url is still unset here, so its
            ' local check is false and credentials are not touched.
            Me.Url = My.MySettings.Default.RalvaNia_NFPNF1_ArquivoNF_Mod1
            ' For example, a URL with host localhost and port 8080 passes, so the current Windows
            ' credentials are sent automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marks credentials as caller-owned, so later Url changes never reset them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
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
                ' All three must hold. Example: built for localhost port 8080 with automatic
                ' credentials, then pointed at a remote host on port 443, default credentials are
                ' turned off. If the caller had assigned UseDefaultCredentials, the flag is true
                ' and the setting is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                ' Writes the base property directly to bypass the shadowing, then records that the
                ' choice was explicit.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event EnviarCompleted As EnviarCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultarCompleted As ConsultarCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.nfp.sp.gov.br/ws/Enviar", RequestNamespace:="https://www.nfp.sp.gov.br/ws", ResponseNamespace:="https://www.nfp.sp.gov.br/ws", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AutenticacaoValue")>  _
        Public Function Enviar(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal Observacoes As String) As String
            ' Invoke serializes the arguments as wrapped document-literal elements in this array
            ' order, which must match the operation's parameter order; a SOAP fault surfaces as an
            ' exception here.
            Dim results() As Object = Me.Invoke("Enviar", New Object() {NomeArquivo, ConteudoArquivo, Observacoes})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnviarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal Observacoes As String)
            ' Passes Nothing as state, so this call cannot be singled out later by CancelAsync.
            Me.EnviarAsync(NomeArquivo, ConteudoArquivo, Observacoes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnviarAsync(ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal Observacoes As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate instance per client.
            If (Me.EnviarOperationCompleted Is Nothing) Then
                Me.EnviarOperationCompleted = AddressOf Me.OnEnviarOperationCompleted
            End If
            ' Returns at once; the response or error arrives later in OnEnviarOperationCompleted
            ' on the context captured by the framework.
            Me.InvokeAsync("Enviar", New Object() {NomeArquivo, ConteudoArquivo, Observacoes}, Me.EnviarOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviarOperationCompleted(ByVal arg As Object)
            ' EnviarCompletedEvent is the delegate VB creates behind the event; with no handlers
            ' attached the response is dropped.
            If (Not (Me.EnviarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed along unchanged; reading
                ' Result rethrows any error.
                RaiseEvent EnviarCompleted(Me, New EnviarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.nfp.sp.gov.br/ws/Consultar", RequestNamespace:="https://www.nfp.sp.gov.br/ws", ResponseNamespace:="https://www.nfp.sp.gov.br/ws", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AutenticacaoValue")>  _
        Public Function Consultar(ByVal Protocolo As String) As String
            ' Single-argument call; the first response element is the reply string, cast without
            ' checks.
            Dim results() As Object = Me.Invoke("Consultar", New Object() {Protocolo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultarAsync(ByVal Protocolo As String)
            ' No state object, so the call cannot be targeted by CancelAsync.
            Me.ConsultarAsync(Protocolo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultarAsync(ByVal Protocolo As String, ByVal userState As Object)
            If (Me.ConsultarOperationCompleted Is Nothing) Then
                Me.ConsultarOperationCompleted = AddressOf Me.OnConsultarOperationCompleted
            End If
            ' Completion is routed to OnConsultarOperationCompleted through the cached delegate.
            Me.InvokeAsync("Consultar", New Object() {Protocolo}, Me.ConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completed response is discarded.
            If (Not (Me.ConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCompleted(Me, New ConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same userState object;
            ' handlers then see Cancelled set.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as a local development service, driving the
        ''' default-credential behaviour above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or empty means no endpoint, treated as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www.nfp.sp.gov.br/ws"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://www.nfp.sp.gov.br/ws", IsNullable:=false)>  _
    Public Class Autenticacao
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' The four named values are written as XML attributes of the header element rather than as
        ''' child elements.
        ''' </summary>
        Private usuarioField As String
        
        ''' <summary>
        ''' Sent as plain attribute text inside the SOAP envelope.
        ''' </summary>
        Private senhaField As String
        
        Private cNPJField As String
        
        ''' <summary>
        ''' Byte limits the category to 0 through 255.
        ''' </summary>
        Private categoriaUsuarioField As Byte
        
        ''' <summary>
        ''' Gathers attributes not mapped to a named property when the header is read back, and
        ''' writes them out again on serialization.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Senha() As String
            Get
                Return Me.senhaField
            End Get
            Set
                Me.senhaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Return Me.cNPJField
            End Get
            Set
                Me.cNPJField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CategoriaUsuario() As Byte
            Get
                Return Me.categoriaUsuarioField
            End Get
            Set
                Me.categoriaUsuarioField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array from the Enviar response; element 0 is the reply string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnEnviarOperationCompleted from the framework's completion arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on a failed or cancelled call before reading results, which may not be
                ' usable in those cases.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Consultar's results array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnConsultarOperationCompleted in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored error or reports cancellation before the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
