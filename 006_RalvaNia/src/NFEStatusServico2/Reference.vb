' Queries the state of a remote SOAP 1.2 service with one operation. The operation sends an XML
' node as the request body and returns an XML node, and the nfeCabecMsg header travels both ways.
' A caller fills nfeCabecMsgValue first, then calls nfeStatusServicoNF2 and waits, or calls
' nfeStatusServicoNF2Async and reads the reply from nfeStatusServicoNF2CompletedEventArgs.Result
' in a nfeStatusServicoNF2Completed handler. The Url and UseDefaultCredentials properties hide the
' base ones so they can share a flag. Credentials enabled automatically for a localhost address on
' a port of 1024 or more are disabled again if the address is later changed to another host, as
' long as the caller never set them.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFEStatusServico2
    
    ''' <summary>
    ''' The binding name and namespace must match the service description for the SOAPAction and
    ''' body namespace to line up.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NfeStatusServico2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2")>  _
    Public Class NfeStatusServico2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the header for every call. With the InOut direction, a reply carrying the header
        ''' replaces this value, so check it after a call rather than assuming it is unchanged.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg
        
        ''' <summary>
        ''' Lazily created delegate that InvokeAsync calls when a request finishes.
        ''' </summary>
        Private nfeStatusServicoNF2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means any default credentials came from the constructor's localhost check and may
        ''' be reverted by the Url setter. True means the caller's choice is kept.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The binding is SOAP 1.2, so the protocol version is fixed before any call is made.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' Goes through the shadowed setter, so the same rule applies here as to any later
            ' address change.
            Me.Url = My.MySettings.Default.RalvaNia_NFEStatusServico2_NfeStatusServico2
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Property nfeCabecMsgValue() As nfeCabecMsg
            Get
                Return Me.nfeCabecMsgValueField
            End Get
            Set
                Me.nfeCabecMsgValueField = value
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
                    ' Uses the base property so the flag is not set to True by this internal
                    ' change.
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
                ' Marks the value as the caller's, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event nfeStatusServicoNF2Completed As nfeStatusServicoNF2CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2/nfeStatusServicoNF2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)>  _
        Public Function nfeStatusServicoNF2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2")> System.Xml.XmlNode
            ' The XmlNode argument is sent as the body itself because of the Bare style. A server
            ' fault comes back as an exception here, not as a result.
            Dim results() As Object = Me.Invoke("nfeStatusServicoNF2", New Object() {nfeDadosMsg})
            ' The single returned element is results(0). Its content is left to the caller to
            ' interpret.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub nfeStatusServicoNF2Async(ByVal nfeDadosMsg As System.Xml.XmlNode)
            Me.nfeStatusServicoNF2Async(nfeDadosMsg, Nothing)
        End Sub
        
        Public Overloads Sub nfeStatusServicoNF2Async(ByVal nfeDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            ' Created once and shared by every async call on this instance.
            If (Me.nfeStatusServicoNF2OperationCompleted Is Nothing) Then
                Me.nfeStatusServicoNF2OperationCompleted = AddressOf Me.OnnfeStatusServicoNF2OperationCompleted
            End If
            ' Non-blocking. The callback runs through the context captured by the base class when
            ' the call started.
            Me.InvokeAsync("nfeStatusServicoNF2", New Object() {nfeDadosMsg}, Me.nfeStatusServicoNF2OperationCompleted, userState)
        End Sub
        
        Private Sub OnnfeStatusServicoNF2OperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached, so errors from unobserved async calls
            ' are lost.
            If (Not (Me.nfeStatusServicoNF2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent nfeStatusServicoNF2Completed(Me, New nfeStatusServicoNF2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which matches the pending call by userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address is treated as remote, which avoids constructing a Uri from null.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws for an address that is not absolute, such as a plain path or
            ' "localhost:8080". Only well-formed absolute addresses reach the port and host
            ' checks.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Header class serialized into the SOAP header under the service namespace. It is the type
    ''' held by nfeCabecMsgValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeStatusServico2", IsNullable:=false)>  _
    Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' cUF and versaoDados become child elements of the header, in this order.
        ''' </summary>
        Private cUFField As String
        
        Private versaoDadosField As String
        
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
        
        ''' <summary>
        ''' Any undeclared attributes on the header element land here when a reply is read, and are
        ''' written back on the next request.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class nfeStatusServicoNF2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Receives the outcome of one async call. The base class keeps error, cancelled flag and
        ''' userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Rethrows the stored error, or reports cancellation, before the result array is
                ' touched.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the reply node, matching the synchronous method's return value.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
