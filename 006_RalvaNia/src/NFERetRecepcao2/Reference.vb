' Calls one remote SOAP 1.2 operation that takes an XML node as the request body and returns an
' XML node. The nfeCabecMsg header is attached to each call and read back from each response.
' Callers set nfeCabecMsgValue first, then call nfeRetRecepcao2 and wait, or call
' nfeRetRecepcao2Async and read nfeRetRecepcao2CompletedEventArgs.Result inside a
' nfeRetRecepcao2Completed handler. The shadowed Url and UseDefaultCredentials share one flag.
' Default credentials that were switched on only because the address was localhost on a high port
' are switched off again when the address moves elsewhere, unless the caller set them.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFERetRecepcao2
    
    ''' <summary>
    ''' The binding attribute ties this proxy to the Soap12 binding in the service namespace. The
    ''' base Invoke and InvokeAsync build each envelope from the attributes on the method being
    ''' called.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NfeRetRecepcao2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")>  _
    Public Class NfeRetRecepcao2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for the header. Because the header direction is InOut, after a successful
        ''' call this field can hold the header the server sent back instead of the one the caller
        ''' assigned.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync. It is built on the first async call and
        ''' reused by all later calls.
        ''' </summary>
        Private nfeRetRecepcao2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen UseDefaultCredentials. While False, the Url setter may
        ''' turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Must be Soap12 so the envelope and content type match the Soap12 binding declared on
            ' the class.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' Assigned through the shadowed Url setter rather than MyBase.Url, so the local/remote
            ' credentials rule runs. The flag is still False at this point.
            Me.Url = My.MySettings.Default.RalvaNia_NFERetRecepcao2_NfeRetRecepcao2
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
                    ' Writes the base property directly, so the explicit-choice flag stays False.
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
                ' Any assignment, even of the current value, counts as the caller's choice and
                ' stops the Url setter from changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event nfeRetRecepcao2Completed As nfeRetRecepcao2CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2/nfeRetRecepcao2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function nfeRetRecepcao2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2")> System.Xml.XmlNode
            ' With the Bare parameter style, nfeDadosMsg itself becomes the body element instead
            ' of being wrapped. A server fault is raised from Invoke as an exception, so
            ' results(0) is read only after a reply has been deserialized.
            Dim results() As Object = Me.Invoke("nfeRetRecepcao2", New Object() {nfeDadosMsg})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub nfeRetRecepcao2Async(ByVal nfeDadosMsg As System.Xml.XmlNode)
            Me.nfeRetRecepcao2Async(nfeDadosMsg, Nothing)
        End Sub
        
        Public Overloads Sub nfeRetRecepcao2Async(ByVal nfeDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback is created once on the first call. Later calls reuse the same delegate
            ' instead of building a new one each time.
            If (Me.nfeRetRecepcao2OperationCompleted Is Nothing) Then
                Me.nfeRetRecepcao2OperationCompleted = AddressOf Me.OnnfeRetRecepcao2OperationCompleted
            End If
            ' Returns at once. The operation name must match the one the method attributes
            ' describe, or the base class cannot find the method's metadata.
            Me.InvokeAsync("nfeRetRecepcao2", New Object() {nfeDadosMsg}, Me.nfeRetRecepcao2OperationCompleted, userState)
        End Sub
        
        Private Sub OnnfeRetRecepcao2OperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completed call's result and any error are dropped without
            ' being surfaced.
            If (Not (Me.nfeRetRecepcao2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent nfeRetRecepcao2Completed(Me, New nfeRetRecepcao2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with the same userState. The Completed event then
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty addresses count as not local. This also keeps them away from the Uri
            ' constructor, which throws on null, and on relative or malformed strings.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Header type placed in the SOAP header block under the service namespace. IsNullable False
    ''' means no nil root element is written for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/NfeRetRecepcao2", IsNullable:=false)>  _
    Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Written as child elements of the header. Values are passed through unchecked.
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
        ''' Collects attributes on the header element that match no declared member, so they survive
        ''' a round trip instead of being lost.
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
    Public Class nfeRetRecepcao2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the raw result array from InvokeCompletedEventArgs. Error, cancellation and
        ''' userState go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws if the call failed or was cancelled, so results(0) is read only after a
                ' successful reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
