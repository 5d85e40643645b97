' Sends one SOAP 1.2 operation, consultaCadastro2, with a caller-built XML node as the body and a
' typed nfeCabecMsg header in both directions. The proxy class takes its endpoint from application
' settings. It then either calls Invoke and returns the response node, or queues InvokeAsync and
' raises consultaCadastro2Completed with a consultaCadastro2CompletedEventArgs. The header object
' lives in nfeCabecMsgValue, so it has to be filled in before a call, and the response can
' overwrite it. Url and UseDefaultCredentials share a flag that decides whether changing the
' endpoint may turn off credentials that were enabled automatically for a local address.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFECadConsultaCadastro2

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="CadConsultaCadastro2Soap12", [Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")> _
    Public Class CadConsultaCadastro2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Header sent with every consultaCadastro2 call; because its direction is InOut, the
        ''' header in the response is read back through the same property.
        ''' </summary>
        Private nfeCabecMsgValueField As nfeCabecMsg

        ''' <summary>
        ''' Created lazily by the two-argument async overload and reused afterwards.
        ''' </summary>
        Private consultaCadastro2OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True when the caller set credentials or the first endpoint was not local; only False
        ''' lets the Url setter reset credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            MyBase.New()
            ' Requests are framed as SOAP 1.2, matching the binding named on the class.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            Me.Url = My.MySettings.Default.RalvaNia_NFECadConsultaCadastro2_CadConsultaCadastro2
            If (Me.IsLocalFileSystemWebService(Me.Url) = True) Then
                ' The shadowed setter marks this as explicit, so the next line has to follow it to
                ' record that the choice was automatic.
                Me.UseDefaultCredentials = True
                Me.useDefaultCredentialsSetExplicitly = False
            Else
                Me.useDefaultCredentialsSetExplicitly = True
            End If
        End Sub

        '''<remarks/>
        Public Property nfeCabecMsgValue() As nfeCabecMsg
            Get
                Return Me.nfeCabecMsgValueField
            End Get
            Set(ByVal value As nfeCabecMsg)
                Me.nfeCabecMsgValueField = Value
            End Set
        End Property

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set(ByVal value As String)
                ' Example trace: a settings endpoint on localhost port 5000 turned credentials on
                ' by itself; assigning a remote host on port 443 makes the last test True, so
                ' credentials are cleared before the new URL is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = True) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = False)) _
                            AndAlso (Me.IsLocalFileSystemWebService(Value) = False)) Then
                    MyBase.UseDefaultCredentials = False
                End If
                MyBase.Url = Value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set(ByVal value As Boolean)
                MyBase.UseDefaultCredentials = Value
                ' After any caller assignment, even to the current value, the Url setter leaves
                ' credentials alone.
                Me.useDefaultCredentialsSetExplicitly = True
            End Set
        End Property

        '''<remarks/>
        Public Event consultaCadastro2Completed As consultaCadastro2CompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2/consultaCadastro2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)> _
        <System.Web.Services.Protocols.SoapHeaderAttribute("nfeCabecMsgValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
        Public Function consultaCadastro2(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")> ByVal nfeDadosMsg As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2")> System.Xml.XmlNode
            ' Bare style makes the nfeDadosMsg node the body element itself, with no operation
            ' wrapper. The header attribute names nfeCabecMsgValue by string, so renaming that
            ' property breaks the call. Element 0 of the result array is the response.
            Dim results() As Object = Me.Invoke("consultaCadastro2", New Object() {nfeDadosMsg})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub consultaCadastro2Async(ByVal nfeDadosMsg As System.Xml.XmlNode)
            ' Passes Nothing as userState, so this call cannot be told apart from others of the
            ' same kind in CancelAsync.
            Me.consultaCadastro2Async(nfeDadosMsg, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub consultaCadastro2Async(ByVal nfeDadosMsg As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.consultaCadastro2OperationCompleted Is Nothing) Then
                Me.consultaCadastro2OperationCompleted = AddressOf Me.OnconsultaCadastro2OperationCompleted
            End If
            ' The method name string must match consultaCadastro2 so the same SOAP settings and
            ' header apply as in the blocking call.
            Me.InvokeAsync("consultaCadastro2", New Object() {nfeDadosMsg}, Me.consultaCadastro2OperationCompleted, userState)
        End Sub

        Private Sub OnconsultaCadastro2OperationCompleted(ByVal arg As Object)
            ' VB's hidden event field is Nothing without subscribers, in which case the completed
            ' result is discarded.
            If (Not (Me.consultaCadastro2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent consultaCadastro2Completed(Me, New consultaCadastro2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return False
            End If
            Dim wsUri As New System.Uri(url)
            ' Only an absolute URI with host localhost, in any case, and port 1024 or higher gives
            ' True. For example, localhost on port 8080 is True, but localhost on the http default
            ' port 80 is False.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5476"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2"), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.portalfiscal.inf.br/nfe/wsdl/CadConsultaCadastro2", IsNullable:=False)> _
    Public Class nfeCabecMsg
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' Serialized as a child element of the header.
        ''' </summary>
        Private cUFField As String

        Private versaoDadosField As String

        ''' <summary>
        ''' Attributes on the header element that match no property are collected here when reading
        ''' and written back when sending, so unknown attributes survive a round trip.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        '''<remarks/>
        Public Property cUF() As String
            Get
                Return Me.cUFField
            End Get
            Set(ByVal value As String)
                Me.cUFField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property versaoDados() As String
            Get
                Return Me.versaoDadosField
            End Get
            Set(ByVal value As String)
                Me.versaoDadosField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()> _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set(ByVal value As System.Xml.XmlAttribute())
                Me.anyAttrField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class consultaCadastro2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion handler, builds these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' If Error is set or the call was cancelled, this throws rather than returning a
                ' node.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Xml.XmlNode)
            End Get
        End Property
    End Class

End Namespace
