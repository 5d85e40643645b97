' A SOAP client for eight remote operations; each one takes one XML message string and returns the
' reply XML string. Every operation can be called in two ways: a blocking call through Invoke, or
' a non-blocking call through InvokeAsync that ends in a completion event. For the non-blocking
' path, each operation has a lazily created callback field and a private handler. The handler
' wraps InvokeCompletedEventArgs in a per-operation EventArgs class, whose Result rethrows any
' failure. The Url and UseDefaultCredentials shadows share useDefaultCredentialsSetExplicitly, so
' default credentials turned on automatically for a localhost endpoint are turned off again when
' the endpoint moves elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NTFS_SaoPaulo
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LoteNFTSSoap", [Namespace]:="http://www.prefeitura.sp.gov.br/nfts")>  _
    Partial Public Class LoteNFTS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these eight fields holds the delegate handed to InvokeAsync for one operation.
        ''' It stays Nothing until that operation's first asynchronous call, which creates it, and
        ''' later calls on the same instance reuse it.
        ''' </summary>
        Private EnvioNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnvioLoteNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TesteEnvioLoteNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaInformacoesLoteNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelaNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLoteNFTSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaAutEmissaoNFSEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself enabled default credentials for a localhost
        ''' endpoint. It becomes True for a non-local endpoint, or once the caller assigns
        ''' UseDefaultCredentials. The Url setter reads it to decide whether it may undo the
        ''' automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and the assignment goes through the
            ' shadowed setter below. At this moment the flag is still False, so the setter's reset
            ' check runs against whatever the base Url held before.
            Me.Url = Global.RalvaNia.My.MySettings.Default.RalvaNia_NTFS_SaoPaulo_LoteNFTS
            ' A localhost endpoint on port 1024 or above turns default credentials on and records
            ' that the caller did not pick this. A localhost endpoint on port 80 falls to the Else
            ' branch instead.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint counts as explicit, so later Url changes will never alter
                ' UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Example: built with a localhost endpoint on port 8080, credentials are on and the flag
        ''' is False. Setting Url to a remote host makes all three checks true, so credentials are
        ''' switched off before the new address is stored. Had the caller assigned
        ''' UseDefaultCredentials in between, the flag would be True and the credentials would stay
        ''' as set.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check reads MyBase.Url before the assignment below, so it compares the old
                ' endpoint with the new value; swapping the two steps would compare the new value
                ' with itself.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False; going through the shadowed
                    ' property would mark the setting as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment by the caller, even False, is recorded as explicit and
        ''' is then kept across Url changes.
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
        ''' Each event fires once per finished asynchronous call of the matching operation. It is
        ''' raised from the handler that InvokeAsync posts back through the calling thread's
        ''' synchronization context.
        ''' </summary>
        Public Event EnvioNFTSCompleted As EnvioNFTSCompletedEventHandler
        
        Public Event EnvioLoteNFTSCompleted As EnvioLoteNFTSCompletedEventHandler
        
        Public Event TesteEnvioLoteNFTSCompleted As TesteEnvioLoteNFTSCompletedEventHandler
        
        Public Event ConsultaInformacoesLoteNFTSCompleted As ConsultaInformacoesLoteNFTSCompletedEventHandler
        
        Public Event CancelaNFTSCompleted As CancelaNFTSCompletedEventHandler
        
        Public Event ConsultaNFTSCompleted As ConsultaNFTSCompletedEventHandler
        
        Public Event ConsultaLoteNFTSCompleted As ConsultaLoteNFTSCompletedEventHandler
        
        Public Event ConsultaAutEmissaoNFSECompleted As ConsultaAutEmissaoNFSECompletedEventHandler
        
        ''' <summary>
        ''' The attribute fixes the SOAP action and the wrapped literal document layout; the reply
        ''' string is read from the RetornoXML element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/EnvioNFTS", RequestElementName:="EnvioNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnvioNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Invoke serializes MensagemXML as the single wrapped parameter and blocks until the
            ' reply arrives; element 0 of the returned array is the RetornoXML string. A SOAP
            ' fault surfaces here as a SoapException rather than as a return value.
            Dim results() As Object = Me.Invoke("EnvioNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be told apart from others later, either
        ''' in the event or by CancelAsync.
        ''' </summary>
        Public Overloads Sub EnvioNFTSAsync(ByVal MensagemXML As String)
            Me.EnvioNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub EnvioNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is built only on the first asynchronous call, so building a client that
            ' is used only synchronously never allocates it.
            If (Me.EnvioNFTSOperationCompleted Is Nothing) Then
                Me.EnvioNFTSOperationCompleted = AddressOf Me.OnEnvioNFTSOperationCompleted
            End If
            ' Returns at once. userState comes back unchanged in the completion args and is also
            ' the key that CancelAsync matches against.
            Me.InvokeAsync("EnvioNFTS", New Object() {MensagemXML}, Me.EnvioNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnvioNFTSOperationCompleted(ByVal arg As Object)
            ' EnvioNFTSCompletedEvent is the backing field Visual Basic creates for the event.
            ' With no subscriber, the reply and any error of the call are dropped without notice.
            If (Not (Me.EnvioNFTSCompletedEvent) Is Nothing) Then
                ' The cast is valid because InvokeAsync always delivers InvokeCompletedEventArgs
                ' to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on untouched; nothing is thrown here, only later
                ' when a subscriber reads Result.
                RaiseEvent EnvioNFTSCompleted(Me, New EnvioNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/EnvioLoteNFTS", RequestElementName:="EnvioLoteNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnvioLoteNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Same wrapped exchange as EnvioNFTS: one string in, element 0 out. Only the operation
            ' name and the SOAP action in the attribute above differ.
            Dim results() As Object = Me.Invoke("EnvioLoteNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnvioLoteNFTSAsync(ByVal MensagemXML As String)
            ' Convenience overload with no caller state.
            Me.EnvioLoteNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub EnvioLoteNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            ' Uses its own cached delegate, so completions of this operation reach their own
            ' handler and event and never EnvioNFTS's.
            If (Me.EnvioLoteNFTSOperationCompleted Is Nothing) Then
                Me.EnvioLoteNFTSOperationCompleted = AddressOf Me.OnEnvioLoteNFTSOperationCompleted
            End If
            Me.InvokeAsync("EnvioLoteNFTS", New Object() {MensagemXML}, Me.EnvioLoteNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnvioLoteNFTSOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome is discarded.
            If (Not (Me.EnvioLoteNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnvioLoteNFTSCompleted(Me, New EnvioLoteNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/TesteEnvioLoteNFTS", RequestElementName:="TesteEnvioLoteNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TesteEnvioLoteNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' The reply string is returned as received; no parsing of RetornoXML happens in this
            ' class.
            Dim results() As Object = Me.Invoke("TesteEnvioLoteNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TesteEnvioLoteNFTSAsync(ByVal MensagemXML As String)
            ' Starts the call with no userState attached.
            Me.TesteEnvioLoteNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub TesteEnvioLoteNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            ' Created on first use and kept for later calls on this instance.
            If (Me.TesteEnvioLoteNFTSOperationCompleted Is Nothing) Then
                Me.TesteEnvioLoteNFTSOperationCompleted = AddressOf Me.OnTesteEnvioLoteNFTSOperationCompleted
            End If
            Me.InvokeAsync("TesteEnvioLoteNFTS", New Object() {MensagemXML}, Me.TesteEnvioLoteNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnTesteEnvioLoteNFTSOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached to TesteEnvioLoteNFTSCompleted.
            If (Not (Me.TesteEnvioLoteNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TesteEnvioLoteNFTSCompleted(Me, New TesteEnvioLoteNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/ConsultaInformacoesLoteNFTS", RequestElementName:="ConsultaInformacoesLoteNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaInformacoesLoteNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Blocks the calling thread for the whole round trip.
            Dim results() As Object = Me.Invoke("ConsultaInformacoesLoteNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ConsultaInformacoesLoteNFTSAsync(ByVal MensagemXML As String)
            Me.ConsultaInformacoesLoteNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaInformacoesLoteNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            If (Me.ConsultaInformacoesLoteNFTSOperationCompleted Is Nothing) Then
                Me.ConsultaInformacoesLoteNFTSOperationCompleted = AddressOf Me.OnConsultaInformacoesLoteNFTSOperationCompleted
            End If
            ' The operation name passed here must match the method carrying the matching
            ' SoapDocumentMethod attribute, because the protocol looks it up by that name.
            Me.InvokeAsync("ConsultaInformacoesLoteNFTS", New Object() {MensagemXML}, Me.ConsultaInformacoesLoteNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaInformacoesLoteNFTSOperationCompleted(ByVal arg As Object)
            ' Skips building the EventArgs when nobody listens.
            If (Not (Me.ConsultaInformacoesLoteNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaInformacoesLoteNFTSCompleted(Me, New ConsultaInformacoesLoteNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/CancelaNFTS", RequestElementName:="CancelaNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Cancellation goes through the same one-string exchange; any failure on the server
            ' side reaches the caller as an exception from Invoke.
            Dim results() As Object = Me.Invoke("CancelaNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelaNFTSAsync(ByVal MensagemXML As String)
            ' No caller state is attached to this call.
            Me.CancelaNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub CancelaNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            If (Me.CancelaNFTSOperationCompleted Is Nothing) Then
                Me.CancelaNFTSOperationCompleted = AddressOf Me.OnCancelaNFTSOperationCompleted
            End If
            ' Queued without blocking; the outcome arrives through CancelaNFTSCompleted.
            Me.InvokeAsync("CancelaNFTS", New Object() {MensagemXML}, Me.CancelaNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaNFTSOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field of CancelaNFTSCompleted before wrapping the
            ' arguments.
            If (Not (Me.CancelaNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaNFTSCompleted(Me, New CancelaNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/ConsultaNFTS", RequestElementName:="ConsultaNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Returns element 0 of the results array cast to String.
            Dim results() As Object = Me.Invoke("ConsultaNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultaNFTSAsync(ByVal MensagemXML As String)
            ' Passes Nothing for userState.
            Me.ConsultaNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            If (Me.ConsultaNFTSOperationCompleted Is Nothing) Then
                Me.ConsultaNFTSOperationCompleted = AddressOf Me.OnConsultaNFTSOperationCompleted
            End If
            ' Completion is routed to OnConsultaNFTSOperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("ConsultaNFTS", New Object() {MensagemXML}, Me.ConsultaNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaNFTSOperationCompleted(ByVal arg As Object)
            ' The result is only delivered if a listener exists.
            If (Not (Me.ConsultaNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaNFTSCompleted(Me, New ConsultaNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/ConsultaLoteNFTS", RequestElementName:="ConsultaLoteNFTSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaLoteNFTS(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Sends MensagemXML unchanged as the wrapped request.
            Dim results() As Object = Me.Invoke("ConsultaLoteNFTS", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultaLoteNFTSAsync(ByVal MensagemXML As String)
            ' Delegates to the overload with state, passing Nothing.
            Me.ConsultaLoteNFTSAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaLoteNFTSAsync(ByVal MensagemXML As String, ByVal userState As Object)
            If (Me.ConsultaLoteNFTSOperationCompleted Is Nothing) Then
                Me.ConsultaLoteNFTSOperationCompleted = AddressOf Me.OnConsultaLoteNFTSOperationCompleted
            End If
            ' Hands the callback and caller state to the base protocol, which calls back when the
            ' reply arrives.
            Me.InvokeAsync("ConsultaLoteNFTS", New Object() {MensagemXML}, Me.ConsultaLoteNFTSOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLoteNFTSOperationCompleted(ByVal arg As Object)
            ' An absent listener makes the completion a no-op.
            If (Not (Me.ConsultaLoteNFTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLoteNFTSCompleted(Me, New ConsultaLoteNFTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfts/ws/ConsultaAutEmissaoNFSE", RequestElementName:="ConsultaAutEmissaoNFSERequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfts", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaAutEmissaoNFSE(ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Same request and response layout as the other operations.
            Dim results() As Object = Me.Invoke("ConsultaAutEmissaoNFSE", New Object() {MensagemXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultaAutEmissaoNFSEAsync(ByVal MensagemXML As String)
            ' Overload with no caller state.
            Me.ConsultaAutEmissaoNFSEAsync(MensagemXML, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaAutEmissaoNFSEAsync(ByVal MensagemXML As String, ByVal userState As Object)
            If (Me.ConsultaAutEmissaoNFSEOperationCompleted Is Nothing) Then
                Me.ConsultaAutEmissaoNFSEOperationCompleted = AddressOf Me.OnConsultaAutEmissaoNFSEOperationCompleted
            End If
            ' The last of the eight asynchronous starters; it follows the same lazy delegate
            ' pattern as the others.
            Me.InvokeAsync("ConsultaAutEmissaoNFSE", New Object() {MensagemXML}, Me.ConsultaAutEmissaoNFSEOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaAutEmissaoNFSEOperationCompleted(ByVal arg As Object)
            ' Raised only when ConsultaAutEmissaoNFSECompleted has subscribers.
            If (Not (Me.ConsultaAutEmissaoNFSECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaAutEmissaoNFSECompleted(Me, New ConsultaAutEmissaoNFSECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call registered under userState. Its completion event
        ''' then reports Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a host named localhost, compared ignoring case, on port 1024 or
        ''' above. A loopback address written as digits, or localhost on the default port 80, gives
        ''' False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the shared empty string returns False before the Uri constructor can see
            ' it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A non-empty string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException, from the constructor or the Url setter alike.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class EnvioNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array exactly as InvokeAsync produced it; only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only the client in this assembly creates instances; exception, cancelled and
        ''' userState go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs first. It throws InvalidOperationException if the call
        ''' was cancelled, and TargetInvocationException wrapping Error if the call failed. Only a
        ''' successful call reaches the cast.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class EnvioLoteNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results for one EnvioLoteNFTS completion.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without copying or checks; Result validates state before indexing.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard as the other Result properties: failures and cancellation throw instead of
        ''' returning a string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class TesteEnvioLoteNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of a TesteEnvioLoteNFTS completion; element 0 is the reply XML.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed call throws, so subscribers should test Error or Cancelled
        ''' first.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaInformacoesLoteNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for a ConsultaInformacoesLoteNFTS completion.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on failure or cancellation; otherwise returns the RetornoXML string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
