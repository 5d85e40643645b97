' Acts as a SOAP client for a remote service with two event-sending operations, one keyed by an
' NFE access key and one by a CTE access key. Each operation can be called in two ways: a blocking
' call through Invoke, or a call through InvokeAsync that later raises a typed completion event.
' The constructor reads the endpoint address from application settings. The shadowed Url and
' UseDefaultCredentials properties share a flag, so that default credentials switched on
' automatically for a local endpoint are switched off again when the address moves away, unless
' the caller set them. Asynchronous results are wrapped in args classes that read the returned
' values by position.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServicosEnviarEvento
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServicosEnviarEventoSoap", [Namespace]:="http://www.servicos.example/")>  _
    Public Class ServicosEnviarEvento
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused by every later call, so all
        ''' EnviarEventos completions go through the same handler.
        ''' </summary>
        Private EnviarEventosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnviarEventosCTEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned default credentials on for a local
        ''' endpoint; any explicit assignment through the UseDefaultCredentials property makes it
        ''' true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Assigning the settings value goes through the shadowed Url setter below. The flag is
        ''' then set so that only automatically enabled credentials can later be undone by the Url
        ''' setter.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.RalvaNia_ServicosEnviarEvento_ServicosEnviarEvento
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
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
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting the value in any way counts as a caller choice, after which Url changes never
        ''' alter credentials.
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
        
        Public Event EnviarEventosCompleted As EnviarEventosCompletedEventHandler
        
        Public Event EnviarEventosCTECompleted As EnviarEventosCTECompletedEventHandler
        
        ''' <summary>
        ''' The object array must follow the declared parameter order. MensagemErro and
        ''' DataSetRetorno are sent as inputs too, then replaced from the response, where they
        ''' arrive as results(0) and results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.servicos.example/EnviarEventos", RequestNamespace:="http://www.servicos.example/", ResponseNamespace:="http://www.servicos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EnviarEventos(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal tpEvento As String, ByVal JustificativaEvento As String, ByRef MensagemErro As String, ByRef DataSetRetorno As DataSet)
            Dim results() As Object = Me.Invoke("EnviarEventos", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, tpEvento, JustificativaEvento, MensagemErro, DataSetRetorno})
            MensagemErro = CType(results(0),String)
            DataSetRetorno = CType(results(1),DataSet)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot be told apart from other calls made
        ''' without state, nor cancelled individually through CancelAsync.
        ''' </summary>
        Public Overloads Sub EnviarEventosAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal tpEvento As String, ByVal JustificativaEvento As String, ByVal MensagemErro As String, ByVal DataSetRetorno As DataSet)
            Me.EnviarEventosAsync(Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, tpEvento, JustificativaEvento, MensagemErro, DataSetRetorno, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call in the completion event and in CancelAsync. The two last
        ''' arguments are passed by value here, because their returned values arrive only through
        ''' the event args.
        ''' </summary>
        Public Overloads Sub EnviarEventosAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal tpEvento As String, ByVal JustificativaEvento As String, ByVal MensagemErro As String, ByVal DataSetRetorno As DataSet, ByVal userState As Object)
            If (Me.EnviarEventosOperationCompleted Is Nothing) Then
                Me.EnviarEventosOperationCompleted = AddressOf Me.OnEnviarEventosOperationCompleted
            End If
            Me.InvokeAsync("EnviarEventos", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, tpEvento, JustificativaEvento, MensagemErro, DataSetRetorno}, Me.EnviarEventosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs posted by InvokeAsync. If no handler is
        ''' subscribed, the outcome is dropped. Error and cancellation are forwarded rather than
        ''' thrown here; they surface only when a handler reads a result property.
        ''' </summary>
        Private Sub OnEnviarEventosOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnviarEventosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarEventosCompleted(Me, New EnviarEventosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as EnviarEventos, with indDesacordoOper and OBS in place of the
        ''' justification. The outputs again come back at positions 0 and 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.servicos.example/EnviarEventosCTE", RequestNamespace:="http://www.servicos.example/", ResponseNamespace:="http://www.servicos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub EnviarEventosCTE(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal tpEvento As String, ByVal indDesacordoOper As String, ByVal OBS As String, ByRef MensagemErro As String, ByRef DataSetRetorno As DataSet)
            Dim results() As Object = Me.Invoke("EnviarEventosCTE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, tpEvento, indDesacordoOper, OBS, MensagemErro, DataSetRetorno})
            MensagemErro = CType(results(0),String)
            DataSetRetorno = CType(results(1),DataSet)
        End Sub
        
        ''' <summary>
        ''' Uses a null userState, as the EnviarEventosAsync overload does.
        ''' </summary>
        Public Overloads Sub EnviarEventosCTEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal tpEvento As String, ByVal indDesacordoOper As String, ByVal OBS As String, ByVal MensagemErro As String, ByVal DataSetRetorno As DataSet)
            Me.EnviarEventosCTEAsync(Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, tpEvento, indDesacordoOper, OBS, MensagemErro, DataSetRetorno, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own lazily created callback, so completions of this operation never reach the
        ''' EnviarEventos handler.
        ''' </summary>
        Public Overloads Sub EnviarEventosCTEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal tpEvento As String, ByVal indDesacordoOper As String, ByVal OBS As String, ByVal MensagemErro As String, ByVal DataSetRetorno As DataSet, ByVal userState As Object)
            If (Me.EnviarEventosCTEOperationCompleted Is Nothing) Then
                Me.EnviarEventosCTEOperationCompleted = AddressOf Me.OnEnviarEventosCTEOperationCompleted
            End If
            Me.InvokeAsync("EnviarEventosCTE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, tpEvento, indDesacordoOper, OBS, MensagemErro, DataSetRetorno}, Me.EnviarEventosCTEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Behaves like OnEnviarEventosOperationCompleted, but raises the CTE-specific event.
        ''' </summary>
        Private Sub OnEnviarEventosCTEOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnviarEventosCTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarEventosCTECompleted(Me, New EnviarEventosCTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which targets the pending call started with the same
        ''' userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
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
    ''' Carries the outcome of an asynchronous EnviarEventos call. It holds the raw results array as
    ''' handed over by OnEnviarEventosOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarEventosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws if the call failed or was cancelled, so the results
        ''' array is read only after a successful completion.
        ''' </summary>
        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 1 matches the position of DataSetRetorno in the response, after MensagemErro.
        ''' </summary>
        Public ReadOnly Property DataSetRetorno() As DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Uses the same layout as EnviarEventosCompletedEventArgs, for results of EnviarEventosCTE.
    ''' The indices must stay in step with the positions read in EnviarEventosCTE.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarEventosCTECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws instead of returning when the call carried an error or was cancelled.
        ''' </summary>
        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads position 1 after the same error and cancellation check.
        ''' </summary>
        Public ReadOnly Property DataSetRetorno() As DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),DataSet)
            End Get
        End Property
    End Class
    
End Namespace
