' Wraps a remote SOAP service as a client with twelve operations: six take one string, six take
' two, and each returns one string. Each operation has a blocking call through Invoke, two async
' overloads through InvokeAsync, a private completion handler and a public Completed event. On the
' async path, the overload starts the call and passes a callback field that it creates the first
' time it is needed; that callback's handler then raises the event. The endpoint is read from
' application settings at construction. The Url and UseDefaultCredentials wrappers share a flag:
' default credentials are turned on for a localhost endpoint and turned off again when the URL
' moves elsewhere, unless a caller set them. Option Strict Off permits late binding and implicit
' narrowing in this file, though every result is still converted with an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFS_GINFES
    
    ''' <summary>
    ''' The binding name ties this class to one binding of the service description.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
    ''' keeps the designer from opening the class as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceGinfesImplBinding", [Namespace]:="http://producao.ginfes.com.br")>  _
    Public Class ServiceGinfesImplService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds one cached callback per operation, shared by both async overloads of that
        ''' operation. Each field starts as Nothing and is filled on the first async call, so later
        ''' calls reuse the same delegate.
        ''' </summary>
        Private CancelarNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelarNfseV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarLoteRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarLoteRpsV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfsePorRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfsePorRpsV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarNfseV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarSituacaoLoteRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultarSituacaoLoteRpsV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecepcionarLoteRpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecepcionarLoteRpsV3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the credential setting came from a caller or from a non-local endpoint at
        ''' construction. It is False only when credentials were switched on automatically for
        ''' localhost, and only then may the Url setter switch them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The URL must be set before the credential decision, because that decision is made by
        ''' inspecting the URL just assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not the base property
            ' directly, and a malformed settings value makes the constructor throw in the check
            ' that follows.
            Me.Url = My.MySettings.Default.RalvaNia_NFS_GINFES_ServiceGinfesImplService
            ' Example: a localhost endpoint on port 8080 takes this branch, while localhost on
            ' port 80 or any other host takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above. The shadowed UseDefaultCredentials
                ' setter sets the flag to True, and clearing it here marks the credentials as an
                ' automatic choice that the Url setter may undo later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set to True. Later Url changes then never
                ' touch UseDefaultCredentials, which keeps its base value until a caller changes
                ' it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url, so the credential rule below runs only when
        ''' the property is reached through this class's type. An assignment made through a
        ''' base-class reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL was localhost on a high port,
                ' credentials were turned on automatically, and the new URL is not local. Example:
                ' built with a localhost endpoint on port 8080 and then pointed at a remote host,
                ' the client stops sending default credentials; pointed at another localhost port,
                ' it keeps them. AndAlso short-circuits, so the new value is only parsed when the
                ' first two conditions are true.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is written last so that the check above still sees the previous
                ' address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, True or False, marks the choice
        ''' as explicit and shields it from the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Setting the flag even when the value is unchanged still counts as an explicit
                ' choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised once per async call of the matching operation, from its
        ''' private handler. A handler must be attached before the call completes, or that call's
        ''' outcome is never seen.
        ''' </summary>
        Public Event CancelarNfseCompleted As CancelarNfseCompletedEventHandler
        
        Public Event CancelarNfseV3Completed As CancelarNfseV3CompletedEventHandler
        
        Public Event ConsultarLoteRpsCompleted As ConsultarLoteRpsCompletedEventHandler
        
        Public Event ConsultarLoteRpsV3Completed As ConsultarLoteRpsV3CompletedEventHandler
        
        Public Event ConsultarNfseCompleted As ConsultarNfseCompletedEventHandler
        
        Public Event ConsultarNfsePorRpsCompleted As ConsultarNfsePorRpsCompletedEventHandler
        
        Public Event ConsultarNfsePorRpsV3Completed As ConsultarNfsePorRpsV3CompletedEventHandler
        
        Public Event ConsultarNfseV3Completed As ConsultarNfseV3CompletedEventHandler
        
        Public Event ConsultarSituacaoLoteRpsCompleted As ConsultarSituacaoLoteRpsCompletedEventHandler
        
        Public Event ConsultarSituacaoLoteRpsV3Completed As ConsultarSituacaoLoteRpsV3CompletedEventHandler
        
        Public Event RecepcionarLoteRpsCompleted As RecepcionarLoteRpsCompletedEventHandler
        
        Public Event RecepcionarLoteRpsV3Completed As RecepcionarLoteRpsV3CompletedEventHandler
        
        ''' <summary>
        ''' RPC-style SOAP with literal use: arg0 is written as a child of a request element named
        ''' after the operation, in the namespace given here. The single reply value is read from an
        ''' element named return, as the attribute on the return type declares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function CancelarNfse(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            ' Invoke finds this method's SOAP metadata by the name passed, so the string must stay
            ' equal to the enclosing method's name. A fault reply surfaces here as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("CancelarNfse", New Object() {arg0})
            ' Only index 0 is read, because the operation declares one return value and no out
            ' parameters.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, which leaves the caller no token to hand to
        ''' CancelAsync and no way to tell concurrent calls apart in the event.
        ''' </summary>
        Public Overloads Sub CancelarNfseAsync(ByVal arg0 As String)
            Me.CancelarNfseAsync(arg0, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The request runs in the background, and its result arrives only through
        ''' the CancelarNfseCompleted event.
        ''' </summary>
        Public Overloads Sub CancelarNfseAsync(ByVal arg0 As String, ByVal userState As Object)
            ' Binds the completion callback on first use; later calls skip this and reuse the
            ' stored delegate.
            If (Me.CancelarNfseOperationCompleted Is Nothing) Then
                Me.CancelarNfseOperationCompleted = AddressOf Me.OnCancelarNfseOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so a call started on a UI
            ' thread has its callback and event run back on that thread. userState is carried
            ' through unchanged to the event arguments.
            Me.InvokeAsync("CancelarNfse", New Object() {arg0}, Me.CancelarNfseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because SendOrPostCallback passes a single Object argument; what arrives is
        ''' the completion data built by InvokeAsync.
        ''' </summary>
        Private Sub OnCancelarNfseOperationCompleted(ByVal arg As Object)
            ' CancelarNfseCompletedEvent is the backing field Visual Basic creates for the event.
            ' Testing it skips the cast and the allocation of the arguments object when nobody is
            ' listening.
            If (Not (Me.CancelarNfseCompletedEvent) Is Nothing) Then
                ' The callback given to InvokeAsync receives an InvokeCompletedEventArgs, which is
                ' what makes this direct cast valid.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed as they are. A failed or
                ' cancelled call still raises the event, and Error or Cancelled tells the handler
                ' which case occurred.
                RaiseEvent CancelarNfseCompleted(Me, New CancelarNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two-string form of the cancel operation: arg0 and arg1 are written in that order as
        ''' separate parts of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function CancelarNfseV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            ' Both arguments go into the array in parameter order, and Invoke matches them by
            ' position against this method's parameters.
            Dim results() As Object = Me.Invoke("CancelarNfseV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelarNfseV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.CancelarNfseV3Async(arg0, arg1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the one-string operations, but with its own callback field and event, so
        ''' completions of the two forms never mix.
        ''' </summary>
        Public Overloads Sub CancelarNfseV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.CancelarNfseV3OperationCompleted Is Nothing) Then
                Me.CancelarNfseV3OperationCompleted = AddressOf Me.OnCancelarNfseV3OperationCompleted
            End If
            Me.InvokeAsync("CancelarNfseV3", New Object() {arg0, arg1}, Me.CancelarNfseV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelarNfseV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelarNfseV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelarNfseV3Completed(Me, New CancelarNfseV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same one-string shape as CancelarNfse; only the operation name sent and the event raised
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarLoteRps(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarLoteRps", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarLoteRpsAsync(ByVal arg0 As String)
            Me.ConsultarLoteRpsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarLoteRpsAsync(ByVal arg0 As String, ByVal userState As Object)
            If (Me.ConsultarLoteRpsOperationCompleted Is Nothing) Then
                Me.ConsultarLoteRpsOperationCompleted = AddressOf Me.OnConsultarLoteRpsOperationCompleted
            End If
            Me.InvokeAsync("ConsultarLoteRps", New Object() {arg0}, Me.ConsultarLoteRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarLoteRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarLoteRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarLoteRpsCompleted(Me, New ConsultarLoteRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-string counterpart of ConsultarLoteRps, invoked under its own name and reported
        ''' through its own event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarLoteRpsV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarLoteRpsV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.ConsultarLoteRpsV3Async(arg0, arg1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.ConsultarLoteRpsV3OperationCompleted Is Nothing) Then
                Me.ConsultarLoteRpsV3OperationCompleted = AddressOf Me.OnConsultarLoteRpsV3OperationCompleted
            End If
            Me.InvokeAsync("ConsultarLoteRpsV3", New Object() {arg0, arg1}, Me.ConsultarLoteRpsV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarLoteRpsV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarLoteRpsV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarLoteRpsV3Completed(Me, New ConsultarLoteRpsV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One-string query; its two-string counterpart, ConsultarNfseV3, has a separate callback
        ''' field and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarNfse(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarNfse", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarNfseAsync(ByVal arg0 As String)
            Me.ConsultarNfseAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarNfseAsync(ByVal arg0 As String, ByVal userState As Object)
            If (Me.ConsultarNfseOperationCompleted Is Nothing) Then
                Me.ConsultarNfseOperationCompleted = AddressOf Me.OnConsultarNfseOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfse", New Object() {arg0}, Me.ConsultarNfseOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfseOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfseCompleted(Me, New ConsultarNfseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation from ConsultarNfse despite the shared prefix. Invoke keys on the
        ''' full name, so the two cannot share an entry point.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarNfsePorRps(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarNfsePorRps", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarNfsePorRpsAsync(ByVal arg0 As String)
            Me.ConsultarNfsePorRpsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarNfsePorRpsAsync(ByVal arg0 As String, ByVal userState As Object)
            If (Me.ConsultarNfsePorRpsOperationCompleted Is Nothing) Then
                Me.ConsultarNfsePorRpsOperationCompleted = AddressOf Me.OnConsultarNfsePorRpsOperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfsePorRps", New Object() {arg0}, Me.ConsultarNfsePorRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfsePorRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfsePorRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfsePorRpsCompleted(Me, New ConsultarNfsePorRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarNfsePorRpsV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarNfsePorRpsV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarNfsePorRpsV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.ConsultarNfsePorRpsV3Async(arg0, arg1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarNfsePorRpsV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.ConsultarNfsePorRpsV3OperationCompleted Is Nothing) Then
                Me.ConsultarNfsePorRpsV3OperationCompleted = AddressOf Me.OnConsultarNfsePorRpsV3OperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfsePorRpsV3", New Object() {arg0, arg1}, Me.ConsultarNfsePorRpsV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfsePorRpsV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfsePorRpsV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfsePorRpsV3Completed(Me, New ConsultarNfsePorRpsV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarNfseV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarNfseV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Concurrent calls started through this overload all carry Nothing as their state, so
        ''' their events look alike.
        ''' </summary>
        Public Overloads Sub ConsultarNfseV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.ConsultarNfseV3Async(arg0, arg1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarNfseV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.ConsultarNfseV3OperationCompleted Is Nothing) Then
                Me.ConsultarNfseV3OperationCompleted = AddressOf Me.OnConsultarNfseV3OperationCompleted
            End If
            Me.InvokeAsync("ConsultarNfseV3", New Object() {arg0, arg1}, Me.ConsultarNfseV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNfseV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarNfseV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNfseV3Completed(Me, New ConsultarNfseV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply comes back as a raw string, as it does for every operation here, so any
        ''' parsing of its content is left to callers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarSituacaoLoteRps(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarSituacaoLoteRps", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarSituacaoLoteRpsAsync(ByVal arg0 As String)
            Me.ConsultarSituacaoLoteRpsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarSituacaoLoteRpsAsync(ByVal arg0 As String, ByVal userState As Object)
            If (Me.ConsultarSituacaoLoteRpsOperationCompleted Is Nothing) Then
                Me.ConsultarSituacaoLoteRpsOperationCompleted = AddressOf Me.OnConsultarSituacaoLoteRpsOperationCompleted
            End If
            Me.InvokeAsync("ConsultarSituacaoLoteRps", New Object() {arg0}, Me.ConsultarSituacaoLoteRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarSituacaoLoteRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarSituacaoLoteRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarSituacaoLoteRpsCompleted(Me, New ConsultarSituacaoLoteRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function ConsultarSituacaoLoteRpsV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("ConsultarSituacaoLoteRpsV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultarSituacaoLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.ConsultarSituacaoLoteRpsV3Async(arg0, arg1, Nothing)
        End Sub
        
        Public Overloads Sub ConsultarSituacaoLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.ConsultarSituacaoLoteRpsV3OperationCompleted Is Nothing) Then
                Me.ConsultarSituacaoLoteRpsV3OperationCompleted = AddressOf Me.OnConsultarSituacaoLoteRpsV3OperationCompleted
            End If
            Me.InvokeAsync("ConsultarSituacaoLoteRpsV3", New Object() {arg0, arg1}, Me.ConsultarSituacaoLoteRpsV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarSituacaoLoteRpsV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultarSituacaoLoteRpsV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarSituacaoLoteRpsV3Completed(Me, New ConsultarSituacaoLoteRpsV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole argument is sent in one request; nothing here checks its size or splits it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function RecepcionarLoteRps(ByVal arg0 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("RecepcionarLoteRps", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RecepcionarLoteRpsAsync(ByVal arg0 As String)
            Me.RecepcionarLoteRpsAsync(arg0, Nothing)
        End Sub
        
        Public Overloads Sub RecepcionarLoteRpsAsync(ByVal arg0 As String, ByVal userState As Object)
            If (Me.RecepcionarLoteRpsOperationCompleted Is Nothing) Then
                Me.RecepcionarLoteRpsOperationCompleted = AddressOf Me.OnRecepcionarLoteRpsOperationCompleted
            End If
            Me.InvokeAsync("RecepcionarLoteRps", New Object() {arg0}, Me.RecepcionarLoteRpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecepcionarLoteRpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecepcionarLoteRpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecepcionarLoteRpsCompleted(Me, New RecepcionarLoteRpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://producao.ginfes.com.br", ResponseNamespace:="http://producao.ginfes.co"& _ 
            "m.br", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function RecepcionarLoteRpsV3(ByVal arg0 As String, ByVal arg1 As String) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("RecepcionarLoteRpsV3", New Object() {arg0, arg1})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RecepcionarLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String)
            Me.RecepcionarLoteRpsV3Async(arg0, arg1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazily bound callback pattern as every other operation, with
        ''' RecepcionarLoteRpsV3OperationCompleted as its own cached delegate.
        ''' </summary>
        Public Overloads Sub RecepcionarLoteRpsV3Async(ByVal arg0 As String, ByVal arg1 As String, ByVal userState As Object)
            If (Me.RecepcionarLoteRpsV3OperationCompleted Is Nothing) Then
                Me.RecepcionarLoteRpsV3OperationCompleted = AddressOf Me.OnRecepcionarLoteRpsV3OperationCompleted
            End If
            Me.InvokeAsync("RecepcionarLoteRpsV3", New Object() {arg0, arg1}, Me.RecepcionarLoteRpsV3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The last handler in the class. Like the others, it raises nothing when no subscriber is
        ''' attached, so attach a handler before calling RecepcionarLoteRpsV3Async.
        ''' </summary>
        Private Sub OnRecepcionarLoteRpsV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.RecepcionarLoteRpsV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecepcionarLoteRpsV3Completed(Me, New RecepcionarLoteRpsV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, so this public wrapper is what lets callers cancel.
        ''' It cancels the pending call started with the same userState, and that call still raises
        ''' its Completed event with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host name is localhost and its port is 1024 or
        ''' above. Every other address, including localhost on a port below 1024, counts as remote.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty count as non-local, so the Url setter can run its check
            ' before a base URL exists.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. The
            ' constructor therefore fails on such a settings value, while the Url setter only
            ' parses a new value when the old URL was local and the credentials were automatic.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host comparison ignores case, so LOCALHOST also matches, but a numeric loopback
            ' address does not, since only the host name is compared. Example: localhost on port
            ' 8080 gives True, and on port 443 gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
