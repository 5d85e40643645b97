' Wraps eight remote SOAP operations of a product service in a client proxy that exchanges
' document/literal SOAP messages over HTTP, with its endpoint read from application settings when
' the proxy is built. Each operation has a blocking function that returns the service's Boolean
' result and copies the reply strings back into ByRef arguments. Each operation also has a pair of
' Async overloads that start the call in the background. When a handler is attached, the Async
' path raises a matching Completed event: XxxAsync calls InvokeAsync with a lazily cached
' callback, and that callback wraps the base class's InvokeCompletedEventArgs in the operation's
' own event args. The shadowed Url and UseDefaultCredentials properties share a flag that records
' whether the caller chose the credentials. Through that flag, default credentials switched on
' automatically for a localhost endpoint are switched off again when the endpoint moves to a
' non-local one.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RFDProdutoWS
    
    ''' <summary>
    ''' The WebServiceBinding attribute gives the binding name and namespace the proxy uses.
    ''' DebuggerStepThrough makes the debugger step over this class's code, so stopping inside it
    ''' needs an explicit breakpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RFDProdutoWSSoap", [Namespace]:="http://www.produtos.example/")>  _
    Public Class RFDProdutoWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached completion callback. It stays Nothing until the
        ''' operation's first Async call creates it, and that instance reuses it for every later
        ''' call, always pointing at the matching OnXxxOperationCompleted method.
        ''' </summary>
        Private ConsultarProdutoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncluirProdutoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncluirEANRelacionadosProdutoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncluirProdutoLoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncluirProdutoImpostoFederalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IncluirProdutoImpostoSefazOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListarProdutoEmRevisaoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AssumirNCMProprioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials has been set through this class, or when the starting
        ''' endpoint was not local. It is False only while default credentials were switched on
        ''' automatically for a local endpoint, and that False value is what allows the Url setter
        ''' to undo the automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than the base
            ' property directly, so the credential check also covers the initial endpoint taken
            ' from the My.MySettings default instance.
            Me.Url = My.MySettings.Default.MelraVio_RFDProdutoWS_RFDProdutoWS
            ' A localhost endpoint on port 1024 or higher (see IsLocalFileSystemWebService) gets
            ' the process's default credentials automatically. Any other endpoint leaves
            ' credentials at the base class's setting.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must follow the one above. The shadowed UseDefaultCredentials setter
                ' marks the choice as explicit, so the flag has to be reset here to record that
                ' the choice was automatic and may be cleared by a later move to a non-local Url.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Setting the flag to True for a non-local starting endpoint means later Url
                ' changes never alter UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url rather than overriding it. The credential check therefore runs only
        ''' when Url is set through a reference typed as this class; setting Url through a
        ''' SoapHttpClientProtocol reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when three tests hold: the current endpoint is
                ' local, the credentials were set automatically, and the new value is not local.
                ' Example: after construction with a localhost endpoint on port 8080,
                ' UseDefaultCredentials is True and the flag is False. Setting Url to a remote
                ' host passes all three tests and turns credentials off, while moving to another
                ' localhost port keeps them on. The old endpoint is read from MyBase.Url, so this
                ' test must run before the assignment that ends the setter.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False, whereas
                    ' Me.UseDefaultCredentials would mark the choice explicit. Moving back to a
                    ' local Url later does not switch credentials on again; only the constructor
                    ' does that.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property, so only assignments made through a reference of this class's
        ''' type update the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as the caller's own choice, and from then
                ' on the Url setter leaves credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ConsultarProdutoCompleted As ConsultarProdutoCompletedEventHandler
        
        '''<remarks/>
        Public Event IncluirProdutoCompleted As IncluirProdutoCompletedEventHandler
        
        '''<remarks/>
        Public Event IncluirEANRelacionadosProdutoCompleted As IncluirEANRelacionadosProdutoCompletedEventHandler
        
        '''<remarks/>
        Public Event IncluirProdutoLoteCompleted As IncluirProdutoLoteCompletedEventHandler
        
        '''<remarks/>
        Public Event IncluirProdutoImpostoFederalCompleted As IncluirProdutoImpostoFederalCompletedEventHandler
        
        '''<remarks/>
        Public Event IncluirProdutoImpostoSefazCompleted As IncluirProdutoImpostoSefazCompletedEventHandler
        
        '''<remarks/>
        Public Event ListarProdutoEmRevisaoCompleted As ListarProdutoEmRevisaoCompletedEventHandler
        
        '''<remarks/>
        Public Event AssumirNCMProprioCompleted As AssumirNCMProprioCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/ConsultarProduto", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultarProduto(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal DataAlteradosApartir As String, ByVal NroPagina As String, ByRef QtdeDePaginas As String, ByRef MensagemErro As String, ByRef RespostaDadosDoProdutoFormatoXML As String, ByRef RespostaListaProdutosAlteradosFormatoXML As String) As Boolean
            ' Invoke looks up this method by the given name to read its SoapDocumentMethod
            ' attribute, serializes the array in this order as the wrapped request, and blocks
            ' until the reply arrives. The current values of the ByRef arguments are sent too,
            ' because they are part of the array.
            Dim results() As Object = Me.Invoke("ConsultarProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, DataAlteradosApartir, NroPagina, QtdeDePaginas, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaListaProdutosAlteradosFormatoXML})
            ' Invoke puts the return value at index 0, followed by the ByRef parameters in
            ' declaration order. Here that gives five entries: 0 the Boolean, 1 QtdeDePaginas, 2
            ' MensagemErro, 3 the product-data XML string and 4 the changed-products XML string.
            ' Adding or reordering ByRef parameters shifts every index.
            QtdeDePaginas = CType(results(1),String)
            MensagemErro = CType(results(2),String)
            RespostaDadosDoProdutoFormatoXML = CType(results(3),String)
            RespostaListaProdutosAlteradosFormatoXML = CType(results(4),String)
            ' The Boolean is returned only after every ByRef argument has been filled, so the
            ' caller sees MensagemErro and the XML strings even when the result is False. A
            ' SoapException or network error thrown by Invoke leaves all of them unchanged.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultarProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal DataAlteradosApartir As String, ByVal NroPagina As String, ByVal QtdeDePaginas As String, ByVal MensagemErro As String, ByVal RespostaDadosDoProdutoFormatoXML As String, ByVal RespostaListaProdutosAlteradosFormatoXML As String)
            ' Forwards with userState Nothing, so a Completed handler cannot tell concurrent calls
            ' made through this overload apart by their state.
            Me.ConsultarProdutoAsync(Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, DataAlteradosApartir, NroPagina, QtdeDePaginas, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaListaProdutosAlteradosFormatoXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultarProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal DataAlteradosApartir As String, ByVal NroPagina As String, ByVal QtdeDePaginas As String, ByVal MensagemErro As String, ByVal RespostaDadosDoProdutoFormatoXML As String, ByVal RespostaListaProdutosAlteradosFormatoXML As String, ByVal userState As Object)
            ' The callback is created once and cached in the field. In the Async overloads the
            ' reply-side parameters are ByVal, so their values only go into the request, and the
            ' replies come back through ConsultarProdutoCompleted instead.
            If (Me.ConsultarProdutoOperationCompleted Is Nothing) Then
                Me.ConsultarProdutoOperationCompleted = AddressOf Me.OnConsultarProdutoOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, fails or is cancelled, the base
            ' class calls the cached delegate with an InvokeCompletedEventArgs that carries this
            ' userState.
            Me.InvokeAsync("ConsultarProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, DataAlteradosApartir, NroPagina, QtdeDePaginas, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaListaProdutosAlteradosFormatoXML}, Me.ConsultarProdutoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's completion callback to the public event for this operation.
        ''' </summary>
        Private Sub OnConsultarProdutoOperationCompleted(ByVal arg As Object)
            ' ConsultarProdutoCompletedEvent is the hidden delegate field that Visual Basic
            ' declares for the event. When no handler is attached, the completion is dropped and
            ' its results are never read.
            If (Not (Me.ConsultarProdutoCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs. Its Results array
                ' uses the same layout as the synchronous method, with the Boolean at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed unchanged to the operation's
                ' own event args type.
                RaiseEvent ConsultarProdutoCompleted(Me, New ConsultarProdutoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/IncluirProduto", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncluirProduto(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosProdutoFormatoXML As String, ByRef MensagemErro As String, ByRef RespostaDadosDoProdutoFormatoXML As String, ByRef RespostaMultiplosRefProdutoFormatoXML As String) As Boolean
            ' Results holds four entries here: 0 the Boolean, 1 MensagemErro, 2 the product-data
            ' XML reply and 3 the multiple-reference XML reply. DadosBasicosProdutoFormatoXML is
            ' sent as a plain string, so its XML travels escaped as text inside the SOAP body
            ' rather than as child elements.
            Dim results() As Object = Me.Invoke("IncluirProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosProdutoFormatoXML, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaMultiplosRefProdutoFormatoXML})
            MensagemErro = CType(results(1),String)
            RespostaDadosDoProdutoFormatoXML = CType(results(2),String)
            RespostaMultiplosRefProdutoFormatoXML = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosProdutoFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosDoProdutoFormatoXML As String, ByVal RespostaMultiplosRefProdutoFormatoXML As String)
            ' Same shape as the other short overloads: userState is Nothing and the call goes to
            ' the overload below.
            Me.IncluirProdutoAsync(Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosProdutoFormatoXML, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaMultiplosRefProdutoFormatoXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosProdutoFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosDoProdutoFormatoXML As String, ByVal RespostaMultiplosRefProdutoFormatoXML As String, ByVal userState As Object)
            ' Creating the delegate lazily means each later call reuses one instance instead of
            ' allocating a new one.
            If (Me.IncluirProdutoOperationCompleted Is Nothing) Then
                Me.IncluirProdutoOperationCompleted = AddressOf Me.OnIncluirProdutoOperationCompleted
            End If
            Me.InvokeAsync("IncluirProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosProdutoFormatoXML, MensagemErro, RespostaDadosDoProdutoFormatoXML, RespostaMultiplosRefProdutoFormatoXML}, Me.IncluirProdutoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs for success, failure and cancellation alike; telling those apart is left to the
        ''' handler through the event args.
        ''' </summary>
        Private Sub OnIncluirProdutoOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncluirProdutoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IncluirProdutoCompleted(Me, New IncluirProdutoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/IncluirEANRelacionadosProduto", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncluirEANRelacionadosProduto(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal EAN As String, ByVal Acao As String, ByRef MensagemErro As String) As Boolean
            ' Only MensagemErro comes back, so Results has two entries: 0 the Boolean and 1 the
            ' message. CodigoProduto, EAN and Acao are sent as given, with no checks on this side.
            Dim results() As Object = Me.Invoke("IncluirEANRelacionadosProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, EAN, Acao, MensagemErro})
            MensagemErro = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncluirEANRelacionadosProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal EAN As String, ByVal Acao As String, ByVal MensagemErro As String)
            ' Delegates with userState Nothing.
            Me.IncluirEANRelacionadosProdutoAsync(Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, EAN, Acao, MensagemErro, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncluirEANRelacionadosProdutoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal EAN As String, ByVal Acao As String, ByVal MensagemErro As String, ByVal userState As Object)
            If (Me.IncluirEANRelacionadosProdutoOperationCompleted Is Nothing) Then
                Me.IncluirEANRelacionadosProdutoOperationCompleted = AddressOf Me.OnIncluirEANRelacionadosProdutoOperationCompleted
            End If
            ' The request values go to InvokeAsync in the same order as in the synchronous call,
            ' because the parameters are mapped by position.
            Me.InvokeAsync("IncluirEANRelacionadosProduto", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, EAN, Acao, MensagemErro}, Me.IncluirEANRelacionadosProdutoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IncluirEANRelacionadosProdutoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnIncluirEANRelacionadosProdutoOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncluirEANRelacionadosProdutoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IncluirEANRelacionadosProdutoCompleted(Me, New IncluirEANRelacionadosProdutoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/IncluirProdutoLote", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncluirProdutoLote(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal SeuNumeroLote As Integer, ByVal Operacao As String, ByVal DadosBasicosProdutoFormatoXML As String, ByVal QtdeProdutosNestaChamada As Integer, ByVal ListaEmailsNotificacao As String, ByRef ColecaoAlertas As String, ByRef MensagemErro As String) As Boolean
            ' SeuNumeroLote and QtdeProdutosNestaChamada are Integers boxed into the Object array,
            ' and nothing here checks that the count matches the products inside
            ' DadosBasicosProdutoFormatoXML. ColecaoAlertas is declared before MensagemErro, which
            ' is why it takes index 1 and the message takes index 2.
            Dim results() As Object = Me.Invoke("IncluirProdutoLote", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, SeuNumeroLote, Operacao, DadosBasicosProdutoFormatoXML, QtdeProdutosNestaChamada, ListaEmailsNotificacao, ColecaoAlertas, MensagemErro})
            ColecaoAlertas = CType(results(1),String)
            MensagemErro = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoLoteAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal SeuNumeroLote As Integer, ByVal Operacao As String, ByVal DadosBasicosProdutoFormatoXML As String, ByVal QtdeProdutosNestaChamada As Integer, ByVal ListaEmailsNotificacao As String, ByVal ColecaoAlertas As String, ByVal MensagemErro As String)
            ' Delegates with userState Nothing.
            Me.IncluirProdutoLoteAsync(Centralizador, CaixaEntrada, CodigoAcesso, SeuNumeroLote, Operacao, DadosBasicosProdutoFormatoXML, QtdeProdutosNestaChamada, ListaEmailsNotificacao, ColecaoAlertas, MensagemErro, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoLoteAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal SeuNumeroLote As Integer, ByVal Operacao As String, ByVal DadosBasicosProdutoFormatoXML As String, ByVal QtdeProdutosNestaChamada As Integer, ByVal ListaEmailsNotificacao As String, ByVal ColecaoAlertas As String, ByVal MensagemErro As String, ByVal userState As Object)
            If (Me.IncluirProdutoLoteOperationCompleted Is Nothing) Then
                Me.IncluirProdutoLoteOperationCompleted = AddressOf Me.OnIncluirProdutoLoteOperationCompleted
            End If
            ' All ten request values, including the two Integers, go to InvokeAsync in the same
            ' positions as in IncluirProdutoLote.
            Me.InvokeAsync("IncluirProdutoLote", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, SeuNumeroLote, Operacao, DadosBasicosProdutoFormatoXML, QtdeProdutosNestaChamada, ListaEmailsNotificacao, ColecaoAlertas, MensagemErro}, Me.IncluirProdutoLoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the batch completion to IncluirProdutoLoteCompleted when a handler exists.
        ''' </summary>
        Private Sub OnIncluirProdutoLoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncluirProdutoLoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IncluirProdutoLoteCompleted(Me, New IncluirProdutoLoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/IncluirProdutoImpostoFederal", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncluirProdutoImpostoFederal(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByRef MensagemErro As String, ByRef RespostaDadosFormatoXML As String) As Boolean
            ' Results holds 0 the Boolean, 1 MensagemErro and 2 RespostaDadosFormatoXML. This call
            ' differs from IncluirProdutoImpostoSefaz only in the operation name and its SOAP
            ' action.
            Dim results() As Object = Me.Invoke("IncluirProdutoImpostoFederal", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML})
            MensagemErro = CType(results(1),String)
            RespostaDadosFormatoXML = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoImpostoFederalAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosFormatoXML As String)
            ' Delegates with userState Nothing.
            Me.IncluirProdutoImpostoFederalAsync(Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoImpostoFederalAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosFormatoXML As String, ByVal userState As Object)
            If (Me.IncluirProdutoImpostoFederalOperationCompleted Is Nothing) Then
                Me.IncluirProdutoImpostoFederalOperationCompleted = AddressOf Me.OnIncluirProdutoImpostoFederalOperationCompleted
            End If
            ' The request array mirrors the synchronous call position by position.
            Me.InvokeAsync("IncluirProdutoImpostoFederal", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML}, Me.IncluirProdutoImpostoFederalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IncluirProdutoImpostoFederalCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnIncluirProdutoImpostoFederalOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncluirProdutoImpostoFederalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IncluirProdutoImpostoFederalCompleted(Me, New IncluirProdutoImpostoFederalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/IncluirProdutoImpostoSefaz", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IncluirProdutoImpostoSefaz(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByRef MensagemErro As String, ByRef RespostaDadosFormatoXML As String) As Boolean
            ' Uses the same argument layout and result indices as IncluirProdutoImpostoFederal.
            ' The string passed to Invoke selects this method's attribute, so it must stay equal
            ' to the method name.
            Dim results() As Object = Me.Invoke("IncluirProdutoImpostoSefaz", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML})
            MensagemErro = CType(results(1),String)
            RespostaDadosFormatoXML = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoImpostoSefazAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosFormatoXML As String)
            ' Delegates with userState Nothing.
            Me.IncluirProdutoImpostoSefazAsync(Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IncluirProdutoImpostoSefazAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal DadosBasicosFormatoXML As String, ByVal MensagemErro As String, ByVal RespostaDadosFormatoXML As String, ByVal userState As Object)
            If (Me.IncluirProdutoImpostoSefazOperationCompleted Is Nothing) Then
                Me.IncluirProdutoImpostoSefazOperationCompleted = AddressOf Me.OnIncluirProdutoImpostoSefazOperationCompleted
            End If
            ' The request array mirrors the synchronous call position by position.
            Me.InvokeAsync("IncluirProdutoImpostoSefaz", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, DadosBasicosFormatoXML, MensagemErro, RespostaDadosFormatoXML}, Me.IncluirProdutoImpostoSefazOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IncluirProdutoImpostoSefazCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnIncluirProdutoImpostoSefazOperationCompleted(ByVal arg As Object)
            If (Not (Me.IncluirProdutoImpostoSefazCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IncluirProdutoImpostoSefazCompleted(Me, New IncluirProdutoImpostoSefazCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/ListarProdutoEmRevisao", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListarProdutoEmRevisao(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByRef MensagemErro As String, ByRef RespostaListaProdutosFormatoXML As String) As Boolean
            ' Takes no product key: the request carries only the three leading arguments plus the
            ' current values of the two ByRef strings. Results holds 0 the Boolean, 1 MensagemErro
            ' and 2 the XML list.
            Dim results() As Object = Me.Invoke("ListarProdutoEmRevisao", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, MensagemErro, RespostaListaProdutosFormatoXML})
            MensagemErro = CType(results(1),String)
            RespostaListaProdutosFormatoXML = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListarProdutoEmRevisaoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal MensagemErro As String, ByVal RespostaListaProdutosFormatoXML As String)
            ' Delegates with userState Nothing.
            Me.ListarProdutoEmRevisaoAsync(Centralizador, CaixaEntrada, CodigoAcesso, MensagemErro, RespostaListaProdutosFormatoXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListarProdutoEmRevisaoAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal MensagemErro As String, ByVal RespostaListaProdutosFormatoXML As String, ByVal userState As Object)
            If (Me.ListarProdutoEmRevisaoOperationCompleted Is Nothing) Then
                Me.ListarProdutoEmRevisaoOperationCompleted = AddressOf Me.OnListarProdutoEmRevisaoOperationCompleted
            End If
            ' The five request values keep the synchronous order.
            Me.InvokeAsync("ListarProdutoEmRevisao", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, MensagemErro, RespostaListaProdutosFormatoXML}, Me.ListarProdutoEmRevisaoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ListarProdutoEmRevisaoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnListarProdutoEmRevisaoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListarProdutoEmRevisaoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListarProdutoEmRevisaoCompleted(Me, New ListarProdutoEmRevisaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.produtos.example/AssumirNCMProprio", RequestNamespace:="http://www.produtos.example/", ResponseNamespace:="http://www.produtos.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssumirNCMProprio(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal ProdutoReferencialSPED As String, ByRef MensagemErro As String) As Boolean
            ' Results has two entries: 0 the Boolean and 1 MensagemErro. CodigoProduto and
            ' ProdutoReferencialSPED are passed through unchanged.
            Dim results() As Object = Me.Invoke("AssumirNCMProprio", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, ProdutoReferencialSPED, MensagemErro})
            MensagemErro = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AssumirNCMProprioAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal ProdutoReferencialSPED As String, ByVal MensagemErro As String)
            ' Delegates with userState Nothing.
            Me.AssumirNCMProprioAsync(Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, ProdutoReferencialSPED, MensagemErro, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AssumirNCMProprioAsync(ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal CodigoAcesso As String, ByVal CodigoProduto As String, ByVal ProdutoReferencialSPED As String, ByVal MensagemErro As String, ByVal userState As Object)
            If (Me.AssumirNCMProprioOperationCompleted Is Nothing) Then
                Me.AssumirNCMProprioOperationCompleted = AddressOf Me.OnAssumirNCMProprioOperationCompleted
            End If
            ' The six request values keep the synchronous order.
            Me.InvokeAsync("AssumirNCMProprio", New Object() {Centralizador, CaixaEntrada, CodigoAcesso, CodigoProduto, ProdutoReferencialSPED, MensagemErro}, Me.AssumirNCMProprioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AssumirNCMProprioCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnAssumirNCMProprioOperationCompleted(ByVal arg As Object)
            If (Not (Me.AssumirNCMProprioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AssumirNCMProprioCompleted(Me, New AssumirNCMProprioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the protected base CancelAsync to expose it publicly. The userState must be
            ' the same object that was given to an XxxAsync call, and a cancelled call still
            ' reaches its OnXxxOperationCompleted callback with Cancelled set.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: the host must be localhost, in any letter
        ''' case, and the port must be at least 1024.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url, or the String.Empty instance, returns False before any parsing
            ' happens.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri needs an absolute URI here. A relative or malformed string makes the
            ' constructor throw UriFormatException, which passes up through the constructor or the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port falls back to the scheme's default when none is written. So an http localhost
            ' URL without a port reads as 80 and is not local, while the same URL with port 8080
            ' is local. The host test is an ordinal, case-insensitive name match, so a numeric
            ' loopback address does not count.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
