Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConsultarNFE
    
    ''' <summary>
    ''' SOAP 1.1 client for two operations, ConsultarNFE and ConsultarNFC. They share one signature
    ''' shape and one URL and credential setup, and each has its own callback, event and arguments
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServicosNFESoap", [Namespace]:="http://www.prilavo.example/")>  _
    Public Class ServicosNFE
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for ConsultarNFEAsync, created on its first use.
        ''' </summary>
        Private ConsultarNFEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Separate callback for ConsultarNFCAsync, so each operation raises its own event.
        ''' </summary>
        Private ConsultarNFCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared by both operations. It is true once credentials were chosen explicitly, and the
        ''' Url setter leaves default credentials unchanged after that.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Endpoint from application settings. Both operations post to this same URL and are
            ' told apart by their SOAPAction.
            Me.Url = My.MySettings.Default.RalvaNia_ConsultarNFE_ServicosNFE
            ' A localhost endpoint on port 1024 or higher turns default credentials on. The flag
            ' is reset to false afterwards because the shadowed setter just set it to true.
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
                ' Default credentials are cleared only when moving from a local URL to a non-local
                ' one while the choice is still automatic. Example: localhost on port 1024 changed
                ' to a remote host gives False, but localhost on port 80 was never local, so
                ' nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Goes to MyBase so the flag remains false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here fixes the credential choice against later Url changes.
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
        ''' Raised when an asynchronous ConsultarNFE call ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Public Event ConsultarNFECompleted As ConsultarNFECompletedEventHandler
        
        ''' <summary>
        ''' The ConsultarNFC counterpart. Handlers for one operation never see completions of the
        ''' other.
        ''' </summary>
        Public Event ConsultarNFCCompleted As ConsultarNFCCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prilavo.example/ConsultarNFE", RequestNamespace:="http://www.prilavo.example/", ResponseNamespace:="http://www.prilavo.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConsultarNFE(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal CertificadoPublico As String, ByRef MensagemErro As String, ByRef DataSetRetorno As System.Data.DataSet)
            ' All eight values go inside one wrapped request element. The reply returns the two
            ' output values in order, which become results(0) and results(1).
            Dim results() As Object = Me.Invoke("ConsultarNFE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, CertificadoPublico, MensagemErro, DataSetRetorno})
            ' Both ByRef arguments are replaced by the reply's values, whatever they held before.
            MensagemErro = CType(results(0),String)
            DataSetRetorno = CType(results(1),System.Data.DataSet)
        End Sub
        
        Public Overloads Sub ConsultarNFEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet)
            Me.ConsultarNFEAsync(Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, CertificadoPublico, MensagemErro, DataSetRetorno, Nothing)
        End Sub
        
        ''' <summary>
        ''' The output parameters are ByVal, so the caller reads results only from
        ''' ConsultarNFECompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ConsultarNFEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFE As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet, ByVal userState As Object)
            If (Me.ConsultarNFEOperationCompleted Is Nothing) Then
                Me.ConsultarNFEOperationCompleted = AddressOf Me.OnConsultarNFEOperationCompleted
            End If
            ' Returns at once. userState is echoed in the event arguments and is what CancelAsync
            ' matches.
            Me.InvokeAsync("ConsultarNFE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFE, CertificadoPublico, MensagemErro, DataSetRetorno}, Me.ConsultarNFEOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNFEOperationCompleted(ByVal arg As Object)
            ' Completions with no subscriber are dropped, errors included.
            If (Not (Me.ConsultarNFECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNFECompleted(Me, New ConsultarNFECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prilavo.example/ConsultarNFC", RequestNamespace:="http://www.prilavo.example/", ResponseNamespace:="http://www.prilavo.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConsultarNFC(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFC As String, ByVal CertificadoPublico As String, ByRef MensagemErro As String, ByRef DataSetRetorno As System.Data.DataSet)
            ' Same pattern as ConsultarNFE but with the ConsultarNFC action. The reply again
            ' yields the message string at index 0 and the DataSet at index 1.
            Dim results() As Object = Me.Invoke("ConsultarNFC", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFC, CertificadoPublico, MensagemErro, DataSetRetorno})
            MensagemErro = CType(results(0),String)
            ' Overwrites the caller's DataSetRetorno variable with the deserialized reply.
            DataSetRetorno = CType(results(1),System.Data.DataSet)
        End Sub
        
        Public Overloads Sub ConsultarNFCAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFC As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet)
            Me.ConsultarNFCAsync(Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFC, CertificadoPublico, MensagemErro, DataSetRetorno, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached callback, so NFC completions go only to ConsultarNFCCompleted.
        ''' </summary>
        Public Overloads Sub ConsultarNFCAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoNFC As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet, ByVal userState As Object)
            If (Me.ConsultarNFCOperationCompleted Is Nothing) Then
                Me.ConsultarNFCOperationCompleted = AddressOf Me.OnConsultarNFCOperationCompleted
            End If
            ' userState also identifies this call for CancelAsync.
            Me.InvokeAsync("ConsultarNFC", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoNFC, CertificadoPublico, MensagemErro, DataSetRetorno}, Me.ConsultarNFCOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarNFCOperationCompleted(ByVal arg As Object)
            ' No subscriber means the result and any error are discarded.
            If (Not (Me.ConsultarNFCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarNFCCompleted(Me, New ConsultarNFCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels whichever pending call of either operation was started with this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only when the URL is absolute, its host is localhost (ignoring case) and its port
        ''' is 1024 or above. Null and empty input give False without parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The constructor throws for a relative or malformed string.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Results of an asynchronous ConsultarNFE call, indexed like the synchronous outputs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarNFECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property MensagemErro() As String
            Get
                ' Throws if the call failed or was cancelled: a failure as a
                ' TargetInvocationException wrapping the error, a cancellation as an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property DataSetRetorno() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the DataSet output.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Results of an asynchronous ConsultarNFC call, with the same layout as the NFE arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarNFCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property MensagemErro() As String
            Get
                ' Checks for failure or cancellation before reading results, which may not hold
                ' usable values in those cases.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property DataSetRetorno() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Second output value, the returned DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
End Namespace
