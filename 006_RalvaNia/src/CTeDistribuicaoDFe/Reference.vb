' Calls one SOAP operation, cteDistDFeInteresse, which takes and returns raw XML nodes. The call
' can block through Invoke, or be queued through InvokeAsync and reported by a completion event.
' The proxy reads its endpoint from application settings when it is built. Url and
' UseDefaultCredentials share a flag that records whether credentials were picked by the caller or
' switched on automatically for a local endpoint. Asynchronous results arrive in
' cteDistDFeInteresseCompletedEventArgs, whose Result rethrows any failure or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CTeDistribuicaoDFe
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CTeDistribuicaoDFeSoap", [Namespace]:="http://www.portalfiscal.inf.br/cte/wsdl/CTeDistribuicaoDFe")>  _
    Public Class CTeDistribuicaoDFe
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate, built on the first asynchronous call and reused by every later one.
        ''' </summary>
        Private cteDistDFeInteresseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint; in that state, moving Url to a non-local address turns them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.RalvaNia_CTeDistribuicaoDFe_CTeDistribuicaoDFe
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed setter sets the flag to True, so the next line must
                ' come after it to mark the choice as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as explicit, so later Url changes never
                ' touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass. For example, settings give localhost on port 8080 and
                ' credentials were turned on automatically; a remote host on port 443 is then
                ' assigned, so credentials go off before the new address is stored.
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
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event cteDistDFeInteresseCompleted As cteDistDFeInteresseCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/cte/wsdl/CTeDistribuicaoDFe/cteDistDFeInteresse", RequestNamespace:="http://www.portalfiscal.inf.br/cte/wsdl/CTeDistribuicaoDFe", ResponseNamespace:="http://www.portalfiscal.inf.br/cte/wsdl/CTeDistribuicaoDFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cteDistDFeInteresse(ByVal cteDadosMsg As System.Xml.XmlNode) As System.Xml.XmlNode
            ' Invoke finds the SOAP settings by this method name, so the string must match it;
            ' element 0 of the returned array is the response node.
            Dim results() As Object = Me.Invoke("cteDistDFeInteresse", New Object() {cteDadosMsg})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cteDistDFeInteresseAsync(ByVal cteDadosMsg As System.Xml.XmlNode)
            Me.cteDistDFeInteresseAsync(cteDadosMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cteDistDFeInteresseAsync(ByVal cteDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.cteDistDFeInteresseOperationCompleted Is Nothing) Then
                Me.cteDistDFeInteresseOperationCompleted = AddressOf Me.OncteDistDFeInteresseOperationCompleted
            End If
            ' userState comes back unchanged in the event args and is the value CancelAsync
            ' matches to cancel this call.
            Me.InvokeAsync("cteDistDFeInteresse", New Object() {cteDadosMsg}, Me.cteDistDFeInteresseOperationCompleted, userState)
        End Sub
        
        Private Sub OncteDistDFeInteresseOperationCompleted(ByVal arg As Object)
            ' The hidden field behind the event is Nothing when no handler is attached, so the
            ' result is simply dropped.
            If (Not (Me.cteDistDFeInteresseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cteDistDFeInteresseCompleted(Me, New cteDistDFeInteresseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only localhost, in any letter case, on port 1024 or above counts. Localhost with no
            ' port on http gets port 80 and returns False. A relative string makes the Uri
            ' constructor throw.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cteDistDFeInteresseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws instead of returning if the call failed or was cancelled, with the
                ' failure as the inner exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
