' SOAP client of the Correios SIGEP service (AtendeCliente). The web reference of this folder
' holds the service's types (Reference.vb, .2 and .3) but not its client class; this is the
' client, with the operation the program calls (consultaCEP, from the customer form of 003).

Namespace SIGEP

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AtendeClienteServiceSoapBinding", [Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class AtendeClienteService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = Global.RalvaNia.My.MySettings.Default.RalvaNia_SIGEP2_AtendeClienteService
        End Sub

        ''' <summary>
        ''' Address of the CEP: document/literal, the CEP goes as the unqualified element cep of
        ''' consultaCEP, and the reply's return element is read as an enderecoERP.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cliente.bean.master.sigep.bsb.correios.com.br/", ResponseNamespace:="http://cliente.bean.master.sigep.bsb.correios.com.br/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultaCEP(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cep As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> enderecoERP
            Dim results() As Object = Me.Invoke("consultaCEP", New Object() {cep})
            Return CType(results(0), enderecoERP)
        End Function
    End Class

End Namespace
