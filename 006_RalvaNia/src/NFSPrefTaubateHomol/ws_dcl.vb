' Client proxy in the NFSPrefTaubateHomol namespace for the SOAP operations SERVICOSTOMADOS and
' MOVIMENTO_DECL. Each operation is offered as a blocking call and as an event-based asynchronous
' pair. The constructor reads the endpoint from application settings. The Url and
' UseDefaultCredentials overrides share one flag: default Windows credentials switched on for a
' localhost endpoint are switched off again when the URL moves elsewhere, unless the caller chose
' them. Asynchronous calls go through InvokeAsync, whose callback wraps the results in the
' matching CompletedEventArgs and raises the event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSPrefTaubateHomol
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ws_dclSoapBinding", [Namespace]:="NFe")>  _
    Partial Public Class ws_dcl
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.RalvaNia_NFSPrefTaubateHomol_ws_dcl
            ' Default credentials are switched on only for a localhost endpoint on port 1024 or
            ' above.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Assigning the property above sets the flag, so it is reset here to record that
                ' the choice came from the constructor, not the caller.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is set, so later Url changes leave credentials
                ' alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays false.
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
                ' Any assignment by a caller, even of the current value, protects the credentials
                ' from later Url changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Invoke locates this method by the name passed to it and builds the wrapped literal
        ''' envelope from this attribute's action and element names. The parameter is sent as an
        ''' In_dectomados element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.SERVICOSTOMADOS", RequestElementName:="ws_dcl.SERVICOSTOMADOS", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.SERVICOSTOMADOSResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SERVICOSTOMADOS(<System.Xml.Serialization.XmlElementAttribute("In_dectomados")> ByVal In_dectomados As in_dectomados) As <System.Xml.Serialization.XmlElementAttribute("Out_decltomados")> out_decltomados
            ' Blocks until the response arrives; a SOAP fault surfaces as SoapException.
            Dim results() As Object = Me.Invoke("SERVICOSTOMADOS", New Object() {In_dectomados})
            Return CType(results(0),out_decltomados)
        End Function
        
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados)
            Me.SERVICOSTOMADOSAsync(In_dectomados, Nothing)
        End Sub
        
        Public Overloads Sub SERVICOSTOMADOSAsync(ByVal In_dectomados As in_dectomados, ByVal userState As Object)
            ' The callback delegate is created once and reused for every later asynchronous call.
            If (Me.SERVICOSTOMADOSOperationCompleted Is Nothing) Then
                Me.SERVICOSTOMADOSOperationCompleted = AddressOf Me.OnSERVICOSTOMADOSOperationCompleted
            End If
            ' userState travels with the call and comes back in the event arguments; CancelAsync
            ' uses it to pick the call.
            Me.InvokeAsync("SERVICOSTOMADOS", New Object() {In_dectomados}, Me.SERVICOSTOMADOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSERVICOSTOMADOSOperationCompleted(ByVal arg As Object)
            ' SERVICOSTOMADOSCompletedEvent is the event's backing field; with no handler
            ' attached, the result is dropped.
            If (Not (Me.SERVICOSTOMADOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SERVICOSTOMADOSCompleted(Me, New SERVICOSTOMADOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("NFeaction/AWS_DCL.MOVIMENTO_DECL", RequestElementName:="ws_dcl.MOVIMENTO_DECL", RequestNamespace:="NFe", ResponseElementName:="ws_dcl.MOVIMENTO_DECLResponse", ResponseNamespace:="NFe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MOVIMENTO_DECL(<System.Xml.Serialization.XmlElementAttribute("In_movimentodecl")> ByVal In_movimentodecl As in_movimentodecl) As <System.Xml.Serialization.XmlElementAttribute("Out_movimentodecl")> out_movimentodecl
            Dim results() As Object = Me.Invoke("MOVIMENTO_DECL", New Object() {In_movimentodecl})
            Return CType(results(0),out_movimentodecl)
        End Function
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl)
            Me.MOVIMENTO_DECLAsync(In_movimentodecl, Nothing)
        End Sub
        
        Public Overloads Sub MOVIMENTO_DECLAsync(ByVal In_movimentodecl As in_movimentodecl, ByVal userState As Object)
            If (Me.MOVIMENTO_DECLOperationCompleted Is Nothing) Then
                Me.MOVIMENTO_DECLOperationCompleted = AddressOf Me.OnMOVIMENTO_DECLOperationCompleted
            End If
            Me.InvokeAsync("MOVIMENTO_DECL", New Object() {In_movimentodecl}, Me.MOVIMENTO_DECLOperationCompleted, userState)
        End Sub
        
        Private Sub OnMOVIMENTO_DECLOperationCompleted(ByVal arg As Object)
            If (Not (Me.MOVIMENTO_DECLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MOVIMENTO_DECLCompleted(Me, New MOVIMENTO_DECLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes the userState that identifies which pending asynchronous call to cancel.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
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
