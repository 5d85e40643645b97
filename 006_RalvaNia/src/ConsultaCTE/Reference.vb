Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConsultaCTE
    
    ''' <summary>
    ''' SOAP client for ConsultarCTE. No SoapVersion is set, so it uses the base class default of
    ''' SOAP 1.1, as the Soap binding name expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServicosCTESoap", [Namespace]:="http://www.prilavo.example/")>  _
    Public Class ServicosCTE
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback, created on the first ConsultarCTEAsync call and reused afterwards.
        ''' </summary>
        Private ConsultarCTEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether credentials were chosen explicitly. The Url setter only turns off
        ''' automatic default credentials while this is false.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Endpoint read from application settings.
            Me.Url = My.MySettings.Default.RalvaNia_ConsultaCTE_ServicosCTE
            ' A localhost endpoint on port 1024 or higher gets default credentials. The flag is
            ' then reset because the shadowed setter on the line before sets it to true.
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
                ' Example: the endpoint starts at localhost on port 5000, credentials were never
                ' set, and the URL changes to a remote host, so UseDefaultCredentials drops to
                ' False. Any explicit assignment keeps the caller's choice.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every assignment marks the choice as explicit, so later Url changes leave it alone.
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
        ''' Raised for each finished, failed or cancelled asynchronous ConsultarCTE call that has a
        ''' handler attached.
        ''' </summary>
        Public Event ConsultarCTECompleted As ConsultarCTECompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.prilavo.example/ConsultarCTE", RequestNamespace:="http://www.prilavo.example/", ResponseNamespace:="http://www.prilavo.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConsultarCTE(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal CertificadoPublico As String, ByRef MensagemErro As String, ByRef DataSetRetorno As System.Data.DataSet)
            ' Wrapped style puts all eight values inside one request element, including the two
            ' ByRef ones. The reply's output values arrive in results in order: MensagemErro
            ' first, then DataSetRetorno.
            Dim results() As Object = Me.Invoke("ConsultarCTE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, CertificadoPublico, MensagemErro, DataSetRetorno})
            ' Overwrites the caller's variables. A value passed in is sent but is not kept.
            MensagemErro = CType(results(0),String)
            DataSetRetorno = CType(results(1),System.Data.DataSet)
        End Sub
        
        Public Overloads Sub ConsultarCTEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet)
            Me.ConsultarCTEAsync(Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, CertificadoPublico, MensagemErro, DataSetRetorno, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here the output parameters are ByVal. The call's outputs reach the caller only through
        ''' ConsultarCTECompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ConsultarCTEAsync(ByVal Token As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal AmbienteProcessamento As String, ByVal ChaveAcessoCTE As String, ByVal CertificadoPublico As String, ByVal MensagemErro As String, ByVal DataSetRetorno As System.Data.DataSet, ByVal userState As Object)
            If (Me.ConsultarCTEOperationCompleted Is Nothing) Then
                Me.ConsultarCTEOperationCompleted = AddressOf Me.OnConsultarCTEOperationCompleted
            End If
            ' Returns immediately. userState comes back in the event arguments and identifies the
            ' call for CancelAsync.
            Me.InvokeAsync("ConsultarCTE", New Object() {Token, Centralizador, CaixaEntrada, AmbienteProcessamento, ChaveAcessoCTE, CertificadoPublico, MensagemErro, DataSetRetorno}, Me.ConsultarCTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultarCTEOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion, including any error, is discarded.
            If (Not (Me.ConsultarCTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultarCTECompleted(Me, New ConsultarCTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for an absolute URL with host localhost, in any letter case, and port 1024 or
        ''' higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws for a relative or malformed URL string.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Typed results of an asynchronous ConsultarCTE call, in the same order the synchronous method
    ''' reads them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarCTECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property MensagemErro() As String
            Get
                ' Throws if the call failed or was cancelled, so a caller must check Error or
                ' Cancelled first or be ready to catch.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property DataSetRetorno() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 is the second output value, the DataSet.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
End Namespace
