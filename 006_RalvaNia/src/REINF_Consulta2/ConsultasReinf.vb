' Calls thirteen operations of a SOAP web service over HTTP: ConsultaResultadoFechamento2099, plus
' twelve ConsultaReciboEvento operations told apart by the number in their names. Each operation
' returns the raw response as an XmlNode and comes in three forms. A blocking function passes its
' arguments to Invoke and casts the first result. A short Async overload forwards with a Nothing
' userState. A full Async overload lazily caches a SendOrPostCallback and hands the call to
' InvokeAsync, and when the call ends that callback runs the matching private
' On...OperationCompleted method, which rewraps the base class's InvokeCompletedEventArgs and
' raises the operation's Completed event. The constructor reads the endpoint from application
' settings, and the shadowed Url and UseDefaultCredentials properties share one flag with
' IsLocalFileSystemWebService, so default credentials that were switched on automatically for a
' localhost endpoint are switched off again when the URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace REINF_Consulta2
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ConsultasReinf", [Namespace]:="http://sped.fazenda.gov.br/")>  _
    Partial Public Class ConsultasReinf
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields caches the delegate for one operation's
        ''' completion method. It stays Nothing until the first asynchronous call of that operation
        ''' creates it, and that same delegate is reused for every later call on this instance.
        ''' </summary>
        Private ConsultaResultadoFechamento2099OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento1000OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento1070OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2010OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2020OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2030OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2040OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2050OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2055OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2060OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2098OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaReciboEvento2099OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the fields above, this one belongs to exactly one operation, so pairing a field
        ''' with another operation's On...OperationCompleted method would raise the wrong Completed
        ''' event.
        ''' </summary>
        Private ConsultaReciboEvento3010OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records who chose UseDefaultCredentials. True means caller code or the constructor made
        ''' a deliberate choice, and the Url setter must leave credentials alone. False means
        ''' credentials were switched on only because the endpoint is a localhost service, so they
        ''' may be switched off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so that the protocol's defaults exist before Url and
            ' credentials are assigned below.
            MyBase.New
            ' Goes through the shadowed Url setter. The flag is still False here, so that setter
            ' clears default credentials only if the base URL already names a localhost service
            ' and the new one does not.
            Me.Url = My.MySettings.Default.RalvaNia_REINF_Consulta2_ConsultasReinf
            ' A settings value that is not an absolute URI makes IsLocalFileSystemWebService throw
            ' from the Uri constructor, so construction fails at this test rather than at the
            ' first service call.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This uses the shadowed property, whose setter also sets the flag to True, which
                ' is why the next line resets it.
                Me.UseDefaultCredentials = true
                ' Reset after the property setter above set it to True. This marks the credentials
                ' as automatic, so a later move to a non-local Url can turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is True from the start. The Url setter therefore
                ' never changes credentials afterwards, even if Url is pointed at a localhost
                ' service and later moved away again.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the credential check below runs only when the property
        ''' is reached through a ConsultasReinf reference. Code holding a SoapHttpClientProtocol
        ''' reference sets the base Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current base URL is a localhost service,
                ' credentials were switched on automatically, and the new value is not local.
                ' Example: built with localhost on port 8080 and then assigned a remote host, the
                ' test is True and credentials are cleared; assigning localhost on port 9000
                ' instead leaves them on. The old URL is read before it is replaced, and a
                ' malformed new value reaching the third test throws before anything changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase directly so the flag stays False; the shadowed property
                    ' would wrongly mark this as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored whatever the outcome of the check above, including Nothing or a non-local
                ' address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class counts as an
        ''' explicit choice, which stops the Url setter from altering credentials afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set on every assignment, even one that repeats the current value or assigns
                ' False. Any caller assignment therefore freezes the credential choice for the
                ' rest of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ConsultaResultadoFechamento2099Completed As ConsultaResultadoFechamento2099CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento1000Completed As ConsultaReciboEvento1000CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento1070Completed As ConsultaReciboEvento1070CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2010Completed As ConsultaReciboEvento2010CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2020Completed As ConsultaReciboEvento2020CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2030Completed As ConsultaReciboEvento2030CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2040Completed As ConsultaReciboEvento2040CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2050Completed As ConsultaReciboEvento2050CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2055Completed As ConsultaReciboEvento2055CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2060Completed As ConsultaReciboEvento2060CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2098Completed As ConsultaReciboEvento2098CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento2099Completed As ConsultaReciboEvento2099CompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaReciboEvento3010Completed As ConsultaReciboEvento3010CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaResultadoFechamento2099", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaResultadoFechamento2099(ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal numeroProtocoloFechamento As String) As System.Xml.XmlNode
            ' Invoke locates this method's SoapDocumentMethod attribute by the name string and
            ' sends the array as a document-literal wrapped request. The name must match the
            ' method exactly, and the array order must match the service's parameter order. The
            ' call blocks until the response arrives and throws on a SOAP fault or transport
            ' failure instead of returning.
            Dim results() As Object = Me.Invoke("ConsultaResultadoFechamento2099", New Object () {tpInsc, nrInsc, numeroProtocoloFechamento})
            ' Invoke puts the return value first, followed by any out parameters. This operation
            ' has none, so element 0 is the whole response, handed back as an untyped XmlNode for
            ' the caller to read.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaResultadoFechamento2099Async(ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal numeroProtocoloFechamento As String)
            ' Forwards with Nothing as userState, so the Completed event reports Nothing in
            ' UserState. Callers that must tell overlapping calls apart need the overload below.
            Me.ConsultaResultadoFechamento2099Async(tpInsc, nrInsc, numeroProtocoloFechamento, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaResultadoFechamento2099Async(ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal numeroProtocoloFechamento As String, ByVal userState As Object)
            ' The callback is created only on first use and kept in the field, so later calls
            ' reuse it instead of building a new delegate.
            If (Me.ConsultaResultadoFechamento2099OperationCompleted Is Nothing) Then
                Me.ConsultaResultadoFechamento2099OperationCompleted = AddressOf Me.OnConsultaResultadoFechamento2099OperationCompleted
            End If
            ' InvokeAsync returns at once. The base class captures the caller's synchronization
            ' context and later runs the cached callback through it, so under a UI context the
            ' completion method runs on the UI thread. A non-Nothing userState already held by a
            ' pending call makes InvokeAsync throw, so concurrent calls each need their own state
            ' object.
            Me.InvokeAsync("ConsultaResultadoFechamento2099", New Object () {tpInsc, nrInsc, numeroProtocoloFechamento}, Me.ConsultaResultadoFechamento2099OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the base class's InvokeCompletedEventArgs typed as Object, because a
        ''' SendOrPostCallback accepts a single Object argument.
        ''' </summary>
        Private Sub OnConsultaResultadoFechamento2099OperationCompleted(ByVal arg As Object)
            ' ConsultaResultadoFechamento2099CompletedEvent is the backing delegate Visual Basic
            ' creates for the event. With no handler attached it is Nothing, and the outcome,
            ' including any error, is dropped without building event arguments.
            If (Not (Me.ConsultaResultadoFechamento2099CompletedEvent) Is Nothing) Then
                ' Results holds the same array the blocking call would return. Error carries a
                ' fault or transport exception instead of throwing it, and Cancelled reports a
                ' call stopped through CancelAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values pass through unchanged, so a handler should inspect Error and
                ' Cancelled before it uses the results.
                RaiseEvent ConsultaResultadoFechamento2099Completed(Me, New ConsultaResultadoFechamento2099CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento1000", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento1000(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String) As System.Xml.XmlNode
            ' Same pattern as ConsultaResultadoFechamento2099, with tipoEvento first. tpInsc is a
            ' Byte, so with Option Strict Off a caller passing the Integer 300 gets an
            ' OverflowException at the call, before any request is sent.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento1000", New Object () {tipoEvento, tpInsc, nrInsc})
            ' Element 0 is the response for this operation only; the other operations return their
            ' own XmlNode in the same way.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento1000Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String)
            ' Forwards with Nothing as userState, exactly like the shorter overload of the first
            ' operation.
            Me.ConsultaReciboEvento1000Async(tipoEvento, tpInsc, nrInsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento1000Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento1000OperationCompleted Is Nothing) Then
                ' Stored in the field that belongs to this operation, so completions of
                ' ConsultaReciboEvento1000 never reach another operation's handler.
                Me.ConsultaReciboEvento1000OperationCompleted = AddressOf Me.OnConsultaReciboEvento1000OperationCompleted
            End If
            ' The three values travel in the same order as in the blocking function; changing the
            ' order in one place only would make the two forms send different requests.
            Me.InvokeAsync("ConsultaReciboEvento1000", New Object () {tipoEvento, tpInsc, nrInsc}, Me.ConsultaReciboEvento1000OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento1000OperationCompleted(ByVal arg As Object)
            ' The check is against this event's own backing delegate, so a handler attached to
            ' another operation's event does not count.
            If (Not (Me.ConsultaReciboEvento1000CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ConsultaReciboEvento1000CompletedEventArgs from the same four values the
                ' first operation uses.
                RaiseEvent ConsultaReciboEvento1000Completed(Me, New ConsultaReciboEvento1000CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento1070", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento1070(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String) As System.Xml.XmlNode
            ' No local check ties tipoEvento to the number in the method name. Whatever Integer is
            ' passed is sent, while the operation name string alone decides which SOAP action is
            ' called.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento1070", New Object () {tipoEvento, tpInsc, nrInsc})
            ' The response returns uninspected, so any validation of its content is the caller's
            ' job.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento1070Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String)
            Me.ConsultaReciboEvento1070Async(tipoEvento, tpInsc, nrInsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento1070Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento1070OperationCompleted Is Nothing) Then
                ' Created lazily like the other callbacks; the field is never cleared afterwards.
                Me.ConsultaReciboEvento1070OperationCompleted = AddressOf Me.OnConsultaReciboEvento1070OperationCompleted
            End If
            ' The operation name string here must equal the one in the blocking function; a
            ' mismatch would call a different operation than the event suggests.
            Me.InvokeAsync("ConsultaReciboEvento1070", New Object () {tipoEvento, tpInsc, nrInsc}, Me.ConsultaReciboEvento1070OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento1070OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento1070CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured by InvokeAsync, not necessarily on the thread
                ' that finishes the HTTP exchange.
                RaiseEvent ConsultaReciboEvento1070Completed(Me, New ConsultaReciboEvento1070CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2010", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2010(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String, ByVal cnpjPrestador As String) As System.Xml.XmlNode
            ' Seven values are sent, two of them Byte. perApur and the other strings are passed as
            ' given, with no format check here, and cnpjPrestador is last.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2010", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab, cnpjPrestador})
            ' The cast succeeds only if the first result is an XmlNode or Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2010Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String, ByVal cnpjPrestador As String)
            ' Forwards all seven arguments in unchanged order, adding Nothing as userState.
            Me.ConsultaReciboEvento2010Async(tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab, cnpjPrestador, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2010Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String, ByVal cnpjPrestador As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2010OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2010OperationCompleted = AddressOf Me.OnConsultaReciboEvento2010OperationCompleted
            End If
            ' The array repeats the blocking function's seven values in the same order; a
            ' parameter added to one form must also be added to the other.
            Me.InvokeAsync("ConsultaReciboEvento2010", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab, cnpjPrestador}, Me.ConsultaReciboEvento2010OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2010OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2010CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments for ConsultaReciboEvento2010 receive the untouched
                ' results array.
                RaiseEvent ConsultaReciboEvento2010Completed(Me, New ConsultaReciboEvento2010CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2020", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2020(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstabPrest As String, ByVal tpInscTomador As Byte, ByVal nrInscTomador As String) As System.Xml.XmlNode
            ' Unlike ConsultaReciboEvento2010, nrInscEstabPrest has no Byte partner, and
            ' tpInscTomador is the sixth value. Shifting a position would put a value in the wrong
            ' element of the request.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2020", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstabPrest, tpInscTomador, nrInscTomador})
            ' Same single-result cast as the other operations.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2020Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstabPrest As String, ByVal tpInscTomador As Byte, ByVal nrInscTomador As String)
            Me.ConsultaReciboEvento2020Async(tipoEvento, tpInsc, nrInsc, perApur, nrInscEstabPrest, tpInscTomador, nrInscTomador, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2020Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstabPrest As String, ByVal tpInscTomador As Byte, ByVal nrInscTomador As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2020OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2020OperationCompleted = AddressOf Me.OnConsultaReciboEvento2020OperationCompleted
            End If
            ' Seven values again, in the blocking function's order, together with this operation's
            ' own callback field.
            Me.InvokeAsync("ConsultaReciboEvento2020", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstabPrest, tpInscTomador, nrInscTomador}, Me.ConsultaReciboEvento2020OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2020OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2020CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached to ConsultaReciboEvento2020Completed.
                RaiseEvent ConsultaReciboEvento2020Completed(Me, New ConsultaReciboEvento2020CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2030", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2030(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String) As System.Xml.XmlNode
            ' Five values: the shared first four plus nrInscEstab. ConsultaReciboEvento2040 and
            ' ConsultaReciboEvento2050 take exactly the same parameter list.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2030", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab})
            ' Returned as XmlNode without interpretation.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2030Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String)
            Me.ConsultaReciboEvento2030Async(tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2030Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2030OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2030OperationCompleted = AddressOf Me.OnConsultaReciboEvento2030OperationCompleted
            End If
            ' When this method is copied to make a similar operation, the name string, the
            ' callback field and the completion method must all change together.
            Me.InvokeAsync("ConsultaReciboEvento2030", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab}, Me.ConsultaReciboEvento2030OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2030OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2030CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with ConsultaReciboEvento2030CompletedEventArgs.
                RaiseEvent ConsultaReciboEvento2030Completed(Me, New ConsultaReciboEvento2030CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2040", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2040(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String) As System.Xml.XmlNode
            ' Identical in parameters to ConsultaReciboEvento2030. Only the operation name and its
            ' SOAP action distinguish the two requests.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2040", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2040Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String)
            Me.ConsultaReciboEvento2040Async(tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2040Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2040OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2040OperationCompleted = AddressOf Me.OnConsultaReciboEvento2040OperationCompleted
            End If
            ' Uses the ConsultaReciboEvento2040 callback field, not the one of the operation with
            ' the same signature.
            Me.InvokeAsync("ConsultaReciboEvento2040", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab}, Me.ConsultaReciboEvento2040OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2040OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2040CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for ConsultaReciboEvento2040 completions.
                RaiseEvent ConsultaReciboEvento2040Completed(Me, New ConsultaReciboEvento2040CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2050", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2050(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String) As System.Xml.XmlNode
            ' Third operation with the five-value list, so a call to the wrong one of the three
            ' still compiles and is caught only by the service's reply.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2050", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2050Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String)
            Me.ConsultaReciboEvento2050Async(tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2050Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal nrInscEstab As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2050OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2050OperationCompleted = AddressOf Me.OnConsultaReciboEvento2050OperationCompleted
            End If
            ' Same async path as the other operations, keyed to this operation's field and name.
            Me.InvokeAsync("ConsultaReciboEvento2050", New Object () {tipoEvento, tpInsc, nrInsc, perApur, nrInscEstab}, Me.ConsultaReciboEvento2050OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2050OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2050CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion values are copied unchanged into
                ' ConsultaReciboEvento2050CompletedEventArgs.
                RaiseEvent ConsultaReciboEvento2050Completed(Me, New ConsultaReciboEvento2050CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2055", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2055(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscAdq As Byte, ByVal nrInscAdq As String, ByVal tpInscProd As Byte, ByVal nrInscProd As String) As System.Xml.XmlNode
            ' Eight values, including the two pairs tpInscAdq/nrInscAdq and tpInscProd/nrInscProd.
            ' The pairs share types, so swapping them compiles but fills the wrong request
            ' elements.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2055", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscAdq, nrInscAdq, tpInscProd, nrInscProd})
            ' Element 0 is the only result, as in every other operation.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2055Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscAdq As Byte, ByVal nrInscAdq As String, ByVal tpInscProd As Byte, ByVal nrInscProd As String)
            ' Keeps the Adq pair before the Prod pair, matching the blocking function.
            Me.ConsultaReciboEvento2055Async(tipoEvento, tpInsc, nrInsc, perApur, tpInscAdq, nrInscAdq, tpInscProd, nrInscProd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2055Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscAdq As Byte, ByVal nrInscAdq As String, ByVal tpInscProd As Byte, ByVal nrInscProd As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2055OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2055OperationCompleted = AddressOf Me.OnConsultaReciboEvento2055OperationCompleted
            End If
            ' Eight values in the same order as the blocking call, with this operation's callback.
            Me.InvokeAsync("ConsultaReciboEvento2055", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscAdq, nrInscAdq, tpInscProd, nrInscProd}, Me.ConsultaReciboEvento2055OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2055OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2055CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivered through ConsultaReciboEvento2055CompletedEventArgs.
                RaiseEvent ConsultaReciboEvento2055Completed(Me, New ConsultaReciboEvento2055CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2060", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2060(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String) As System.Xml.XmlNode
            ' Six values: the first four plus the tpInscEstab and nrInscEstab pair, as in
            ' ConsultaReciboEvento2010 but without cnpjPrestador.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2060", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2060Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String)
            Me.ConsultaReciboEvento2060Async(tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2060Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal tpInscEstab As Byte, ByVal nrInscEstab As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2060OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2060OperationCompleted = AddressOf Me.OnConsultaReciboEvento2060OperationCompleted
            End If
            ' Passes the six values in blocking-call order.
            Me.InvokeAsync("ConsultaReciboEvento2060", New Object () {tipoEvento, tpInsc, nrInsc, perApur, tpInscEstab, nrInscEstab}, Me.ConsultaReciboEvento2060OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2060OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2060CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No handler means no event arguments are created.
                RaiseEvent ConsultaReciboEvento2060Completed(Me, New ConsultaReciboEvento2060CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2098", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2098(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String) As System.Xml.XmlNode
            ' The four shared values only, with perApur last; ConsultaReciboEvento2099 takes the
            ' same list.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2098", New Object () {tipoEvento, tpInsc, nrInsc, perApur})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2098Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String)
            Me.ConsultaReciboEvento2098Async(tipoEvento, tpInsc, nrInsc, perApur, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2098Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2098OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2098OperationCompleted = AddressOf Me.OnConsultaReciboEvento2098OperationCompleted
            End If
            ' Same four values in the same order as the blocking form.
            Me.InvokeAsync("ConsultaReciboEvento2098", New Object () {tipoEvento, tpInsc, nrInsc, perApur}, Me.ConsultaReciboEvento2098OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2098OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2098CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the ConsultaReciboEvento2098 event arguments.
                RaiseEvent ConsultaReciboEvento2098Completed(Me, New ConsultaReciboEvento2098CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento2099", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento2099(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String) As System.Xml.XmlNode
            ' A different operation and event from ConsultaResultadoFechamento2099, although both
            ' names end in 2099 and both take tpInsc and nrInsc.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento2099", New Object () {tipoEvento, tpInsc, nrInsc, perApur})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2099Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String)
            Me.ConsultaReciboEvento2099Async(tipoEvento, tpInsc, nrInsc, perApur, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento2099Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal perApur As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento2099OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento2099OperationCompleted = AddressOf Me.OnConsultaReciboEvento2099OperationCompleted
            End If
            ' Uses the ConsultaReciboEvento2099 field, distinct from the
            ' ConsultaResultadoFechamento2099 one.
            Me.InvokeAsync("ConsultaReciboEvento2099", New Object () {tipoEvento, tpInsc, nrInsc, perApur}, Me.ConsultaReciboEvento2099OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento2099OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento2099CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for this operation's completions.
                RaiseEvent ConsultaReciboEvento2099Completed(Me, New ConsultaReciboEvento2099CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sped.fazenda.gov.br/ConsultasReinf/ConsultaReciboEvento3010", RequestNamespace:="http://sped.fazenda.gov.br/", ResponseNamespace:="http://sped.fazenda.gov.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaReciboEvento3010(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal dtApur As String, ByVal nrInscEstabelecimento As String) As System.Xml.XmlNode
            ' Takes dtApur where the other operations take perApur, followed by
            ' nrInscEstabelecimento. Like the others, it sends the text as given.
            Dim results() As Object = Me.Invoke("ConsultaReciboEvento3010", New Object () {tipoEvento, tpInsc, nrInsc, dtApur, nrInscEstabelecimento})
            ' Same single-result cast.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento3010Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal dtApur As String, ByVal nrInscEstabelecimento As String)
            Me.ConsultaReciboEvento3010Async(tipoEvento, tpInsc, nrInsc, dtApur, nrInscEstabelecimento, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaReciboEvento3010Async(ByVal tipoEvento As Integer, ByVal tpInsc As Byte, ByVal nrInsc As String, ByVal dtApur As String, ByVal nrInscEstabelecimento As String, ByVal userState As Object)
            If (Me.ConsultaReciboEvento3010OperationCompleted Is Nothing) Then
                Me.ConsultaReciboEvento3010OperationCompleted = AddressOf Me.OnConsultaReciboEvento3010OperationCompleted
            End If
            ' Five values in the blocking function's order, with this operation's callback field.
            Me.InvokeAsync("ConsultaReciboEvento3010", New Object () {tipoEvento, tpInsc, nrInsc, dtApur, nrInscEstabelecimento}, Me.ConsultaReciboEvento3010OperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaReciboEvento3010OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaReciboEvento3010CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Last of the thirteen completion handlers, built exactly like the others.
                RaiseEvent ConsultaReciboEvento3010Completed(Me, New ConsultaReciboEvento3010CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Exposes the base class's protected CancelAsync publicly. It acts on the pending call
            ' that was started with this userState, which is why callers that may cancel must use
            ' the overloads that take a state object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URI whose host text equals localhost, compared without
        ''' regard to case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing and the empty string count as non-local before any parsing.
                Return false
            End If
            ' Any other string must be an absolute URI. A relative or malformed value throws
            ' UriFormatException here, and that exception surfaces in the constructor or the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Remote hosts, and localhost on ports below 1024, end here.
            Return false
        End Function
    End Class
    
End Namespace
