' A client proxy for a SOAP web service whose operations all send an integer schema version plus
' an XML message passed as a string, and return an XML string. Each operation comes as a blocking
' call, an async call with and without a caller state, a private completion handler and a public
' completion event, all over the SoapHttpClientProtocol base. The constructor and the shadowed Url
' and UseDefaultCredentials properties share one flag. Together they turn default credentials on
' for a localhost endpoint on a port of 1024 or above, and turn them off again when the URL moves
' away from localhost, unless the caller set credentials.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSE_SaoPaulo
    
    ''' <summary>
    ''' The binding name and namespace tie the class to one SOAP binding. DebuggerStepThrough makes
    ''' the debugger step over these members, so breakpoints belong in calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LoteNFeSoap", [Namespace]:="http://www.prefeitura.sp.gov.br/nfe")>  _
    Public Class LoteNFe
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field holds the callback passed to InvokeAsync for one
        ''' operation. It is created on the first async call of that operation and then reused by
        ''' every later call on this instance.
        ''' </summary>
        Private EnvioRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnvioLoteRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TesteEnvioLoteRPSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelamentoNFeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaNFeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaNFeRecebidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaNFeEmitidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaInformacoesLoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaCNPJOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials are treated as chosen by a caller or by a non-local URL in the
        ''' constructor. While it is false, the Url setter may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' MyBase.New runs first so the base protocol object exists before Url and credentials
            ' are touched.
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowed
            ' Url setter below. At this point the base URL has not been set by this class and the
            ' flag is still False, so the setter changes nothing about credentials.
            Me.Url = Global.RalvaNia.My.MySettings.Default.RalvaNia_NFS_SaoPaulo_LoteNFe
            ' A localhost endpoint on a port of 1024 or more, such as a local test host, gets
            ' default credentials turned on here.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the explicit flag to True as a side
                ' effect, so the next line must follow it to reset the flag. This marks the
                ' credentials as automatic and still open to the Url setter.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint, default credentials stay at the base default and the
                ' flag is locked to True. Later URL changes therefore never switch credentials
                ' off.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so this setter runs only when the object is used through
        ''' a LoteNFe reference. Code holding the base type sets the base Url without this
        ''' credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were
                ' turned on automatically, and the new URL is not local. For example, with the
                ' current URL at localhost:8080, the flag False, and a new host elsewhere, default
                ' credentials are turned off. Any URL change that stays local, or starts from a
                ' non-local one, leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes through MyBase so the explicit flag stays False. The shadowed
                    ' property would set it to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the check, because the check must read the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even of the current value, marks credentials as the caller's
        ''' choice. From then on the Url setter never changes them.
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
        
        '''<remarks/>
        Public Event EnvioRPSCompleted As EnvioRPSCompletedEventHandler
        
        '''<remarks/>
        Public Event EnvioLoteRPSCompleted As EnvioLoteRPSCompletedEventHandler
        
        '''<remarks/>
        Public Event TesteEnvioLoteRPSCompleted As TesteEnvioLoteRPSCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelamentoNFeCompleted As CancelamentoNFeCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaNFeCompleted As ConsultaNFeCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaNFeRecebidasCompleted As ConsultaNFeRecebidasCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaNFeEmitidasCompleted As ConsultaNFeEmitidasCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaLoteCompleted As ConsultaLoteCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaInformacoesLoteCompleted As ConsultaInformacoesLoteCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaCNPJCompleted As ConsultaCNPJCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/envioRPS", RequestElementName:="EnvioRPSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnvioRPS(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' Invoke looks up this proxy's method by the given name and uses its SOAP attributes
            ' to build a wrapped literal request element holding VersaoSchema and MensagemXML. It
            ' then blocks until the reply arrives. The string name must match the function name,
            ' or the lookup fails. MensagemXML is serialized as a string value, so its markup is
            ' escaped as text rather than embedded as elements.
            Dim results() As Object = Me.Invoke("EnvioRPS", New Object() {VersaoSchema, MensagemXML})
            ' The reply has one out value, the RetornoXML element, so it sits at index 0. A SOAP
            ' fault is raised as an exception by Invoke instead of reaching this line.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnvioRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes Nothing as the state, so the call cannot be told apart from
            ' other stateless calls when it completes or is cancelled.
            Me.EnvioRPSAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnvioRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is built lazily once and kept, so repeated async calls do not allocate
            ' a new callback each time.
            If (Me.EnvioRPSOperationCompleted Is Nothing) Then
                Me.EnvioRPSOperationCompleted = AddressOf Me.OnEnvioRPSOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored callback with
            ' InvokeCompletedEventArgs, posted to the synchronization context captured at the time
            ' of this call. userState travels with the call and is the key used by CancelAsync.
            Me.InvokeAsync("EnvioRPS", New Object() {VersaoSchema, MensagemXML}, Me.EnvioRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler runs when an EnvioRPS async call finishes, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnEnvioRPSOperationCompleted(ByVal arg As Object)
            ' EnvioRPSCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' event. Checking it skips building event args when nobody subscribed, so the result
            ' of that call is then dropped.
            If (Not (Me.EnvioRPSCompletedEvent) Is Nothing) Then
                ' arg is always the InvokeCompletedEventArgs the base class passes to the callback
                ' supplied in EnvioRPSAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, any error, the cancel flag and the caller's state are
                ' handed on unchanged. Reading the returned string is left to the event-args type.
                RaiseEvent EnvioRPSCompleted(Me, New EnvioRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/envioLoteRPS", RequestElementName:="EnvioLoteRPSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnvioLoteRPS(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This follows the EnvioRPS pattern with its own SOAP action and request element. The
            ' name string must match the function name for Invoke to find its attributes.
            Dim results() As Object = Me.Invoke("EnvioLoteRPS", New Object() {VersaoSchema, MensagemXML})
            ' Index 0 is the RetornoXML reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnvioLoteRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.EnvioLoteRPSAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnvioLoteRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The callback is created on first use and cached in its own field, separate from the
            ' other operations.
            If (Me.EnvioLoteRPSOperationCompleted Is Nothing) Then
                Me.EnvioLoteRPSOperationCompleted = AddressOf Me.OnEnvioLoteRPSOperationCompleted
            End If
            ' Completion is routed to OnEnvioLoteRPSOperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("EnvioLoteRPS", New Object() {VersaoSchema, MensagemXML}, Me.EnvioLoteRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler raises EnvioLoteRPSCompleted only if a handler is attached.
        ''' </summary>
        Private Sub OnEnvioLoteRPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnvioLoteRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and state are forwarded from the base completion
                ' args.
                RaiseEvent EnvioLoteRPSCompleted(Me, New EnvioLoteRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/testeenvio", RequestElementName:="TesteEnvioLoteRPSRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TesteEnvioLoteRPS(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' The SOAP action for this method does not repeat the method name. Invoke still needs
            ' the function's own name here, since the action is read from the attribute and not
            ' from this string.
            Dim results() As Object = Me.Invoke("TesteEnvioLoteRPS", New Object() {VersaoSchema, MensagemXML})
            ' The RetornoXML reply is the only result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TesteEnvioLoteRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' Same as the three-argument form with a Nothing state.
            Me.TesteEnvioLoteRPSAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TesteEnvioLoteRPSAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The lazily created callback is shared by all TesteEnvioLoteRPS async calls on this
            ' instance.
            If (Me.TesteEnvioLoteRPSOperationCompleted Is Nothing) Then
                Me.TesteEnvioLoteRPSOperationCompleted = AddressOf Me.OnTesteEnvioLoteRPSOperationCompleted
            End If
            ' The call is dispatched and the method returns without waiting.
            Me.InvokeAsync("TesteEnvioLoteRPS", New Object() {VersaoSchema, MensagemXML}, Me.TesteEnvioLoteRPSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns base completion args into a TesteEnvioLoteRPSCompleted event when
        ''' subscribers exist.
        ''' </summary>
        Private Sub OnTesteEnvioLoteRPSOperationCompleted(ByVal arg As Object)
            If (Not (Me.TesteEnvioLoteRPSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TesteEnvioLoteRPSCompleted(Me, New TesteEnvioLoteRPSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/cancelamentoNFe", RequestElementName:="CancelamentoNFeRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelamentoNFe(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call has the same request shape as the others: schema version plus the
            ' XML message string.
            Dim results() As Object = Me.Invoke("CancelamentoNFe", New Object() {VersaoSchema, MensagemXML})
            ' The cast assumes the reply element is deserialized as a string, per the function's
            ' return attribute.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelamentoNFeAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.CancelamentoNFeAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelamentoNFeAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The cached delegate for CancelamentoNFe completions is created once.
            If (Me.CancelamentoNFeOperationCompleted Is Nothing) Then
                Me.CancelamentoNFeOperationCompleted = AddressOf Me.OnCancelamentoNFeOperationCompleted
            End If
            ' Completion is reported later through OnCancelamentoNFeOperationCompleted.
            Me.InvokeAsync("CancelamentoNFe", New Object() {VersaoSchema, MensagemXML}, Me.CancelamentoNFeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises CancelamentoNFeCompleted only when someone is listening.
        ''' </summary>
        Private Sub OnCancelamentoNFeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelamentoNFeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelamentoNFeCompleted(Me, New CancelamentoNFeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaNFe", RequestElementName:="ConsultaNFeRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaNFe(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' The blocking call is sent as a wrapped literal request; the name passed must match
            ' this function.
            Dim results() As Object = Me.Invoke("ConsultaNFe", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaNFeAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is created on the first ConsultaNFe async call.
            If (Me.ConsultaNFeOperationCompleted Is Nothing) Then
                Me.ConsultaNFeOperationCompleted = AddressOf Me.OnConsultaNFeOperationCompleted
            End If
            Me.InvokeAsync("ConsultaNFe", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaNFeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler forwards the completion of ConsultaNFe to subscribers, if any.
        ''' </summary>
        Private Sub OnConsultaNFeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaNFeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaNFeCompleted(Me, New ConsultaNFeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaNFeRecebidas", RequestElementName:="ConsultaNFeRecebidasRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaNFeRecebidas(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call follows the pattern with its own action and request element name.
            Dim results() As Object = Me.Invoke("ConsultaNFeRecebidas", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeRecebidasAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaNFeRecebidasAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeRecebidasAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is cached for every ConsultaNFeRecebidas async call.
            If (Me.ConsultaNFeRecebidasOperationCompleted Is Nothing) Then
                Me.ConsultaNFeRecebidasOperationCompleted = AddressOf Me.OnConsultaNFeRecebidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaNFeRecebidas", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaNFeRecebidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises ConsultaNFeRecebidasCompleted with the base args' values.
        ''' </summary>
        Private Sub OnConsultaNFeRecebidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaNFeRecebidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaNFeRecebidasCompleted(Me, New ConsultaNFeRecebidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaNFeEmitidas", RequestElementName:="ConsultaNFeEmitidasRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaNFeEmitidas(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call returns the RetornoXML string or throws on a SOAP fault or
            ' transport error.
            Dim results() As Object = Me.Invoke("ConsultaNFeEmitidas", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeEmitidasAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaNFeEmitidasAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaNFeEmitidasAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me.ConsultaNFeEmitidasOperationCompleted Is Nothing) Then
                Me.ConsultaNFeEmitidasOperationCompleted = AddressOf Me.OnConsultaNFeEmitidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaNFeEmitidas", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaNFeEmitidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler forwards the completion of ConsultaNFeEmitidas when a handler is attached.
        ''' </summary>
        Private Sub OnConsultaNFeEmitidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaNFeEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaNFeEmitidasCompleted(Me, New ConsultaNFeEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaLote", RequestElementName:="ConsultaLoteRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaLote(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call sends the schema version and message for the ConsultaLote action.
            Dim results() As Object = Me.Invoke("ConsultaLote", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaLoteAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaLoteAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaLoteAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The ConsultaLote completion callback is created lazily.
            If (Me.ConsultaLoteOperationCompleted Is Nothing) Then
                Me.ConsultaLoteOperationCompleted = AddressOf Me.OnConsultaLoteOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLote", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaLoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises ConsultaLoteCompleted with results, error, cancel flag and state.
        ''' </summary>
        Private Sub OnConsultaLoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLoteCompleted(Me, New ConsultaLoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaInformacoesLote", RequestElementName:="ConsultaInformacoesLoteRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaInformacoesLote(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call follows the pattern with its own action and request element.
            Dim results() As Object = Me.Invoke("ConsultaInformacoesLote", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaInformacoesLoteAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaInformacoesLoteAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaInformacoesLoteAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused.
            If (Me.ConsultaInformacoesLoteOperationCompleted Is Nothing) Then
                Me.ConsultaInformacoesLoteOperationCompleted = AddressOf Me.OnConsultaInformacoesLoteOperationCompleted
            End If
            Me.InvokeAsync("ConsultaInformacoesLote", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaInformacoesLoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler forwards the completion of ConsultaInformacoesLote to subscribers.
        ''' </summary>
        Private Sub OnConsultaInformacoesLoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaInformacoesLoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaInformacoesLoteCompleted(Me, New ConsultaInformacoesLoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prefeitura.sp.gov.br/nfe/ws/consultaCNPJ", RequestElementName:="ConsultaCNPJRequest", RequestNamespace:="http://www.prefeitura.sp.gov.br/nfe", ResponseNamespace:="http://www.prefeitura.sp.gov.br/nfe", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaCNPJ(ByVal VersaoSchema As Integer, ByVal MensagemXML As String) As <System.Xml.Serialization.XmlElementAttribute("RetornoXML")> String
            ' This blocking call has the same two-parameter request as every other operation here.
            Dim results() As Object = Me.Invoke("ConsultaCNPJ", New Object() {VersaoSchema, MensagemXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaCNPJAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String)
            ' This overload passes a Nothing state.
            Me.ConsultaCNPJAsync(VersaoSchema, MensagemXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaCNPJAsync(ByVal VersaoSchema As Integer, ByVal MensagemXML As String, ByVal userState As Object)
            ' The ConsultaCNPJ completion callback is created once per instance.
            If (Me.ConsultaCNPJOperationCompleted Is Nothing) Then
                Me.ConsultaCNPJOperationCompleted = AddressOf Me.OnConsultaCNPJOperationCompleted
            End If
            Me.InvokeAsync("ConsultaCNPJ", New Object() {VersaoSchema, MensagemXML}, Me.ConsultaCNPJOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler raises ConsultaCNPJCompleted only if someone subscribed.
        ''' </summary>
        Private Sub OnConsultaCNPJOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaCNPJCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaCNPJCompleted(Me, New ConsultaCNPJCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This passes straight to the base, which cancels a pending async call started with
            ' this same state object. That call's completion event then reports Cancelled as True.
            ' Calls started with a Nothing state are matched by that Nothing value.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or empty counts as not local, so the Url setter's first check is False
                ' while no URL is set.
                Return false
            End If
            ' The Uri constructor throws on a string that is not an absolute URI. Such a value
            ' makes the Url setter or the constructor fail before anything is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
