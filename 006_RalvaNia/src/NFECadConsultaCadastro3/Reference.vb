' Wraps one SOAP 1.2 operation, consultaCadastro2, whose request body is a caller-supplied XML
' node and whose nfeCabecMsg header travels with the request and back with the reply. The endpoint
' comes from an application setting read in the constructor. Callers either block on
' consultaCadastro2 or use consultaCadastro2Async plus the consultaCadastro2Completed event, and
' read the node from consultaCadastro2CompletedEventArgs.Result. Whether a later Url change may
' switch default credentials off depends on a flag that the constructor, Url and
' UseDefaultCredentials all update. The reply node is taken from an element named
' cadConsultaCadastro2Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFECadConsultaCadastro3 
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CadConsultaCadastro2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")>  _
    Public Class CadConsultaCadastro2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the header object; the InOut header attribute on consultaCadastro2 reads this
        ''' before sending and may overwrite it with the reply header.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg
        
        ''' <summary>
        ''' Cached completion callback, so repeated async calls share one delegate.
        ''' </summary>
        Private consultaCadastro2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Tells the Url setter whether credentials are its to reset; only the automatic local case
        ''' leaves this False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' SOAP 1.2 framing matches the binding named on the class.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The assignment goes through the shadowed Url setter, not straight to the base.
            Me.Url = My.MySettings.Default.RalvaNia_CadConsultaCadastro3_CadConsultaCadastro2
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting this through the shadowed property flips the flag to True; the line
                ' after resets it to False to mark an automatic choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting endpoint is treated as if the caller had chosen credentials,
                ' so the Url setter never changes them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        '''<remarks/>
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
                ' Resets credentials only when leaving an automatically trusted local address.
                ' Local to local, or any change after the caller touched UseDefaultCredentials,
                ' keeps the current setting.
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
                MyBase.UseDefaultCredentials = value
                ' From now on the Url setter keeps whatever the caller set here.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event consultaCadastro2Completed As consultaCadastro2CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2/consultaCadastro2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function consultaCadastro2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("cadConsultaCadastro2Result", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")> System.Xml.XmlNode
            ' Bare style sends nfeDadosMsg as the body element with no operation wrapper. The
            ' reply is read from the cadConsultaCadastro2Result element, so a reply element with
            ' any other name does not fill element 0.
            Dim results() As Object = Me.Invoke("consultaCadastro2", New Object() {nfeDadosMsg})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultaCadastro2Async(ByVal nfeDadosMsg As System.Xml.XmlNode)
            ' Without a userState, this request is treated by CancelAsync like any other queued
            ' with Nothing.
            Me.consultaCadastro2Async(nfeDadosMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultaCadastro2Async(ByVal nfeDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is made only once; later calls reuse it.
            If (Me.consultaCadastro2OperationCompleted Is Nothing) Then
                Me.consultaCadastro2OperationCompleted = AddressOf Me.OnconsultaCadastro2OperationCompleted
            End If
            ' The userState given here is handed back in the completed event args and is what
            ' CancelAsync matches.
            Me.InvokeAsync("consultaCadastro2", New Object() {nfeDadosMsg}, Me.consultaCadastro2OperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultaCadastro2OperationCompleted(ByVal arg As Object)
            ' No subscribers means the hidden event field is Nothing, and the outcome is not
            ' reported anywhere.
            If (Not (Me.consultaCadastro2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and user state are copied from the framework args
                ' into the typed args.
                RaiseEvent consultaCadastro2Completed(Me, New consultaCadastro2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns False for Nothing or the String.Empty instance before parsing, because New Uri
        ''' would throw on them.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The test needs both a port of 1024 or more and host localhost in any case. For
            ' example, localhost on port 3000 is True, while a LAN address on port 3000 is False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5476"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2", IsNullable:=false)>  _
    Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader
        
        Private cUFField As String
        
        Private versaoDadosField As String
        
        ''' <summary>
        ''' Keeps attributes of the header element that no property maps, so they are written back
        ''' when the header is sent again.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        Public Property cUF() As String
            Get
                Return Me.cUFField
            End Get
            Set
                Me.cUFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property versaoDados() As String
            Get
                Return Me.versaoDadosField
            End Get
            Set
                Me.versaoDadosField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultaCadastro2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array comes straight from the framework; element 0 holds the reply node.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A failed or cancelled call throws here, so check Error and Cancelled before
                ' reading Result to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
End Namespace
