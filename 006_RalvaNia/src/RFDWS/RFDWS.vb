' SOAP client of the program's own RFDWS service (the address is the RalvaNia_RFDWS_RFDWS
' setting), which 003 calls to hand an NF-e XML over (BACALHAU_ProcessarXML) and at login.
' Executar sends the input parameter XML and the document XML, and reads back the reply as XML
' and as text; it returns False when the service refuses the request. The service's own WSDL
' is not in the sources: the names on the wire follow the callers (MontarParametroEntradaXML,
' XML, mensagemSaidaXML, mensagemSaidaTXT) and the ASMX default namespace.

Namespace RFDWS

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RFDWSSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class RFDWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = Global.RalvaNia.My.MySettings.Default.RalvaNia_RFDWS_RFDWS
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Executar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Executar(ByVal ParametroEntradaXML As String, ByVal XML As String, ByRef MensagemSaidaXML As String, ByRef MensagemSaidaTXT As String) As Boolean
            Dim results() As Object = Me.Invoke("Executar", New Object() {ParametroEntradaXML, XML, MensagemSaidaXML, MensagemSaidaTXT})
            MensagemSaidaXML = CType(results(1), String)
            MensagemSaidaTXT = CType(results(2), String)
            Return CType(results(0), Boolean)
        End Function
    End Class

End Namespace
