Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CTEConsultaCT
    
    ''' <summary>
    ''' Client for one SOAP operation, cteConsultaCT, that sends an XmlNode as the bare message body
    ''' and a cteCabecMsg header. It offers a blocking call and an event-based asynchronous call,
    ''' and both go through the base protocol's Invoke or InvokeAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CteConsultaSoap12", [Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta")>  _
    Public Class CteConsulta
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backs cteCabecMsgValue, which the SoapHeaderAttribute on cteConsultaCT names. Set it
        ''' before calling so the header is written into the request. Because the header is InOut, a
        ''' header in the response is read back into this field.
        ''' </summary>
        Private cteCabecMsgValueField As cteCabecMsg
        
        ''' <summary>
        ''' Completion callback for cteConsultaCTAsync. It is created on the first asynchronous call
        ''' and then reused for every later call.
        ''' </summary>
        Private cteConsultaCTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when credentials were chosen on purpose, either by the UseDefaultCredentials setter
        ''' or by the constructor for a non-local endpoint. While it is false, the Url setter may
        ''' switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The binding is the Soap12 one. Without this line the base class would send SOAP 1.1
            ' envelopes.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The endpoint comes from application settings, so the service address can change
            ' without editing this class.
            Me.Url = My.MySettings.Default.RalvaNia_CTEConsultaCT_CteConsulta
            ' A localhost endpoint on port 1024 or higher gets default credentials. The next line
            ' must reset the flag because the shadowed setter has just set it to true, and the Url
            ' setter can only undo this automatic choice while the flag is false.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Property cteCabecMsgValue() As cteCabecMsg
            Get
                Return Me.cteCabecMsgValueField
            End Get
            Set
                Me.cteCabecMsgValueField = value
            End Set
        End Property
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are switched off only if all of these hold: the current URL
                ' is local, nobody set credentials explicitly, and the new URL is not local.
                ' Example: built against localhost on port 8080 and then pointed at a remote host,
                ' UseDefaultCredentials becomes False. If the caller had assigned it, it is left
                ' alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly so the explicit-choice flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment through this class is recorded as an
        ''' explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when an asynchronous cteConsultaCT call finishes, fails or is cancelled.
        ''' </summary>
        Public Event cteConsultaCTCompleted As cteConsultaCTCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("cteCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta/cteConsultaCT", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function cteConsultaCT(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta")> ByVal cteDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta")> System.Xml.XmlNode
            ' Invoke serializes the node and the header, sends the request and blocks until the
            ' reply arrives. A SOAP fault comes back as an exception, not as a result. results(0)
            ' holds the only output, the response body element.
            Dim results() As Object = Me.Invoke("cteConsultaCT", New Object() {cteDadosMsg})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub cteConsultaCTAsync(ByVal cteDadosMsg As System.Xml.XmlNode)
            Me.cteConsultaCTAsync(cteDadosMsg, Nothing)
        End Sub
        
        Public Overloads Sub cteConsultaCTAsync(ByVal cteDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy set-up of the cached delegate, so repeated asynchronous calls do not allocate a
            ' new one.
            If (Me.cteConsultaCTOperationCompleted Is Nothing) Then
                Me.cteConsultaCTOperationCompleted = AddressOf Me.OncteConsultaCTOperationCompleted
            End If
            ' Returns at once. userState is handed back in the event arguments and is the key that
            ' CancelAsync uses.
            Me.InvokeAsync("cteConsultaCT", New Object() {cteDadosMsg}, Me.cteConsultaCTOperationCompleted, userState)
        End Sub
        
        Private Sub OncteConsultaCTOperationCompleted(ByVal arg As Object)
            ' With no handler attached the completion is dropped, and so is any error it carries.
            If (Not (Me.cteConsultaCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results, error, cancel flag and state on to the typed arguments
                ' class.
                RaiseEvent cteConsultaCTCompleted(Me, New cteConsultaCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed string.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' SOAP header type sent with cteConsultaCT. Its two string properties serialize as child
    ''' elements in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CteConsulta", IsNullable:=false)>  _
    Public Class cteCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private cUFField As String
        
        Private versaoDadosField As String
        
        ''' <summary>
        ''' XmlAnyAttribute collects attributes not mapped to a property, so they are kept when the
        ''' header is read and written again.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        Public Property cUF() As String
            Get
                Return Me.cUFField
            End Get
            Set
                Me.cUFField = value
            End Set
        End Property
        
        Public Property versaoDados() As String
            Get
                Return Me.versaoDadosField
            End Get
            Set
                Me.versaoDadosField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cteConsultaCTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only the client classes in this assembly create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws if the call failed or was cancelled. A failure surfaces as a
                ' TargetInvocationException wrapping the error, and a cancellation as an
                ' InvalidOperationException. It therefore has to run before the results array is
                ' read.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the response body, matching the synchronous call's return value.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
