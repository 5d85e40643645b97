' Defines plain data classes that XmlSerializer writes to, and reads back from, the XML elements
' of the service namespace given on each class. Every class keeps one private backing field per
' public property, and every accessor passes values straight through with no checks, so what a
' caller or the deserializer stores is returned unchanged. Nested objects and flattened arrays
' build larger messages: coleta holds produto items and a remetente, coletaReversa holds objeto
' items, and retornoCancelamento holds an objetoSimplificado. Value-type members paired with a
' Boolean ...Specified property are written only while that flag is True. The XmlInclude
' attributes let the serializer recognise subclasses wherever a base type is declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SIGEP
    
    ''' <summary>
    ''' XmlType puts servicoAdicionalXML in the service namespace shown. Serializable also allows
    ''' runtime field serialization, DebuggerStepThrough makes the debugger step over its accessors,
    ''' and DesignerCategory("code") makes Visual Studio open the file in code view rather than a
    ''' designer. The same attribute set, with the same namespace string, is repeated on every class
    ''' below, so a change to the namespace has to be made on each class to keep them consistent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class servicoAdicionalXML
        
        ''' <summary>
        ''' Backing store for codigo. It starts as Nothing, and while it is Nothing the serializer
        ''' writes no codigo element. An empty string instead produces an empty element, so a blank
        ''' value must be set explicitly as "".
        ''' </summary>
        Private codigoField As String
        
        Private descricaoField As String
        
        Private siglaField As String
        
        ''' <summary>
        ''' Form Unqualified puts the child element in no namespace, even though the class itself is
        ''' in the service namespace. On reading, a codigo element that carries the service
        ''' namespace does not match this property, which then stays Nothing without any error being
        ''' raised.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                ' The getter and setter pass the reference through with no trimming, length limit
                ' or null check, so any validation has to happen before the object is handed to
                ' the serializer.
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricao() As String
            Get
                Return Me.descricaoField
            End Get
            Set
                Me.descricaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Elements follow the order in which the properties are declared (codigo, descricao, then
        ''' sigla), so moving property declarations changes the order of the XML sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sigla() As String
            Get
                Return Me.siglaField
            End Get
            Set
                Me.siglaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' objetoSimplificado is used as the nested objeto_postal element of retornoCancelamento. It
    ''' carries two text members and one integer that has a presence flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class objetoSimplificado
        
        ''' <summary>
        ''' Kept as a String, so the text is stored verbatim. No date parsing, format check or
        ''' time-zone conversion takes place, and a caller that needs a Date must parse this value
        ''' itself.
        ''' </summary>
        Private datahora_cancelamentoField As String
        
        ''' <summary>
        ''' An Integer value type never holds Nothing and defaults to 0, so without
        ''' numero_pedidoSpecified a real 0 cannot be told apart from a missing value. Input text
        ''' that is not numeric, or that lies outside the Int32 range, makes deserialization fail
        ''' with an InvalidOperationException instead of storing a value.
        ''' </summary>
        Private numero_pedidoField As Integer
        
        ''' <summary>
        ''' Presence flag paired with numero_pedidoField. It starts False, so a newly built object
        ''' leaves numero_pedido out of its output until the flag is set.
        ''' </summary>
        Private numero_pedidoFieldSpecified As Boolean
        
        Private status_pedidoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datahora_cancelamento() As String
            Get
                Return Me.datahora_cancelamentoField
            End Get
            Set
                Me.datahora_cancelamentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero_pedido() As Integer
            Get
                Return Me.numero_pedidoField
            End Get
            Set
                Me.numero_pedidoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer recognises the name pattern &lt;member&gt;Specified. When writing,
        ''' numero_pedido is emitted only while this flag is True; when reading, the flag is set
        ''' True if the element is present. XmlIgnore keeps the flag itself out of the XML. Example:
        ''' with numero_pedido = 42 and this flag False, nothing is written; after setting the flag
        ''' True, &lt;numero_pedido&gt;42&lt;/numero_pedido&gt; is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numero_pedidoSpecified() As Boolean
            Get
                Return Me.numero_pedidoFieldSpecified
            End Get
            Set
                Me.numero_pedidoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned exactly as received, or Nothing if the reply had no status_pedido element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status_pedido() As String
            Get
                Return Me.status_pedidoField
            End Get
            Set
                Me.status_pedidoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' retornoCancelamento holds one reply: text members cod_erro, codigo_administrativo, data,
    ''' hora and msg_erro, plus the nested objeto_postal. All of its own scalar members are strings,
    ''' so none of them can fail to parse. Only the nested numero_pedido is numeric.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class retornoCancelamento
        
        ''' <summary>
        ''' Kept as text, so callers have to compare it as a string, with no numeric conversion done
        ''' here. An absent element leaves it Nothing rather than an empty string.
        ''' </summary>
        Private cod_erroField As String
        
        Private codigo_administrativoField As String
        
        ''' <summary>
        ''' data and hora arrive as separate strings. Neither is checked for format, and nothing in
        ''' this class combines them into a Date.
        ''' </summary>
        Private dataField As String
        
        Private horaField As String
        
        Private msg_erroField As String
        
        ''' <summary>
        ''' Nested reference that is Nothing when the reply has no objeto_postal element, so callers
        ''' must test it before reading numero_pedido or status_pedido through it.
        ''' </summary>
        Private objeto_postalField As objetoSimplificado
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cod_erro() As String
            Get
                Return Me.cod_erroField
            End Get
            Set
                Me.cod_erroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo_administrativo() As String
            Get
                Return Me.codigo_administrativoField
            End Get
            Set
                Me.codigo_administrativoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property data() As String
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hora() As String
            Get
                Return Me.horaField
            End Get
            Set
                Me.horaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property msg_erro() As String
            Get
                Return Me.msg_erroField
            End Get
            Set
                Me.msg_erroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property, objeto_postal, not from the type name. The
        ''' child elements inside it follow objetoSimplificado's properties and are likewise
        ''' unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property objeto_postal() As objetoSimplificado
            Get
                Return Me.objeto_postalField
            End Get
            Set
                Me.objeto_postalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' objeto is the item type of coletaReversa.obj_col. All five of its members are strings, so
    ''' reading an item never fails on type conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class objeto
        
        Private descField As String
        
        ''' <summary>
        ''' Like the other objeto members, this string is stored without parsing or defaulting.
        ''' Nothing means the element was absent, and "" means it was present but empty.
        ''' </summary>
        Private entregaField As String
        
        Private idField As String
        
        Private itemField As String
        
        Private numField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property entrega() As String
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property num() As String
            Get
                Return Me.numField
            End Get
            Set
                Me.numField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude(GetType(remetente)) tells XmlSerializer about the derived type. A remetente
    ''' stored in a member declared as pessoa is then written with an xsi:type attribute naming
    ''' remetente, and is read back as a remetente instance rather than a plain pessoa.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(remetente))>  _
    Public Class pessoa
        
        ''' <summary>
        ''' All twelve members of pessoa are strings, so values such as cep, ddd, numero and
        ''' telefone keep leading zeros and punctuation exactly as entered. For example, a cep of
        ''' "00123" is sent as 00123, not 123.
        ''' </summary>
        Private bairroField As String
        
        Private cepField As String
        
        Private cidadeField As String
        
        Private complementoField As String
        
        Private dddField As String
        
        Private emailField As String
        
        Private logradouroField As String
        
        Private nomeField As String
        
        Private numeroField As String
        
        Private referenciaField As String
        
        Private telefoneField As String
        
        Private ufField As String
        
        ''' <summary>
        ''' Base-class members are written before derived-class members, each group in declaration
        ''' order. Reordering these properties changes the element order that every pessoa and
        ''' remetente produces.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bairro() As String
            Get
                Return Me.bairroField
            End Get
            Set
                Me.bairroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cep() As String
            Get
                Return Me.cepField
            End Get
            Set
                Me.cepField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cidade() As String
            Get
                Return Me.cidadeField
            End Get
            Set
                Me.cidadeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property complemento() As String
            Get
                Return Me.complementoField
            End Get
            Set
                Me.complementoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ddd() As String
            Get
                Return Me.dddField
            End Get
            Set
                Me.dddField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property logradouro() As String
            Get
                Return Me.logradouroField
            End Get
            Set
                Me.logradouroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nome() As String
            Get
                Return Me.nomeField
            End Get
            Set
                Me.nomeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property referencia() As String
            Get
                Return Me.referenciaField
            End Get
            Set
                Me.referenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property telefone() As String
            Get
                Return Me.telefoneField
            End Get
            Set
                Me.telefoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property uf() As String
            Get
                Return Me.ufField
            End Get
            Set
                Me.ufField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' remetente extends pessoa with four more string members. When serialized, the twelve
    ''' inherited pessoa elements come first, followed by celular, ddd_celular, identificacao and
    ''' sms.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class remetente
        Inherits pessoa
        
        ''' <summary>
        ''' celular and ddd_celular are separate strings, just as pessoa keeps ddd and telefone
        ''' apart. Nothing here joins or validates them.
        ''' </summary>
        Private celularField As String
        
        Private ddd_celularField As String
        
        Private identificacaoField As String
        
        Private smsField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property celular() As String
            Get
                Return Me.celularField
            End Get
            Set
                Me.celularField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ddd_celular() As String
            Get
                Return Me.ddd_celularField
            End Get
            Set
                Me.ddd_celularField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property identificacao() As String
            Get
                Return Me.identificacaoField
            End Get
            Set
                Me.identificacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sms() As String
            Get
                Return Me.smsField
            End Get
            Set
                Me.smsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' produto is the item type of coleta.produto. Its three members, codigo, qtd and tipo, are all
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class produto
        
        Private codigoField As String
        
        ''' <summary>
        ''' qtd is kept as text and is not parsed, so "2", "02" and "" are all accepted and sent
        ''' exactly as given. Any arithmetic on it needs an explicit conversion by the caller.
        ''' </summary>
        Private qtdField As String
        
        Private tipoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property qtd() As String
            Get
                Return Me.qtdField
            End Get
            Set
                Me.qtdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' coleta is the base of coletaReversa and coletaSimultanea. The two XmlInclude attributes let
    ''' a coleta-typed reference hold either subclass: the serializer then writes xsi:type naming
    ''' the subclass and, on reading, creates an instance of that subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(coletaReversa)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(coletaSimultanea))>  _
    Public Class coleta
        
        Private cklistField As String
        
        Private descricaoField As String
        
        ''' <summary>
        ''' String array backing documento. Nothing means no documento elements are written at all.
        ''' </summary>
        Private documentoField() As String
        
        Private id_clienteField As String
        
        ''' <summary>
        ''' Array of produto items. When it is Nothing, no produto element is written.
        ''' </summary>
        Private produtoField() As produto
        
        ''' <summary>
        ''' Declared as remetente rather than pessoa, so this element carries remetente's four extra
        ''' members directly and needs no xsi:type attribute.
        ''' </summary>
        Private remetenteField As remetente
        
        ''' <summary>
        ''' tipo is plain text. The code does not tie this value to which coleta subclass an
        ''' instance is, which is conveyed only by the runtime type and xsi:type.
        ''' </summary>
        Private tipoField As String
        
        ''' <summary>
        ''' valor_declarado is kept as text, so the decimal separator and formatting are whatever
        ''' the caller writes. No culture-specific conversion is applied.
        ''' </summary>
        Private valor_declaradoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cklist() As String
            Get
                Return Me.cklistField
            End Get
            Set
                Me.cklistField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricao() As String
            Get
                Return Me.descricaoField
            End Get
            Set
                Me.descricaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement, rather than XmlArray, flattens the array: each item becomes its own
        ''' documento element directly inside the parent, with no wrapper. IsNullable makes a
        ''' Nothing item appear as an element with xsi:nil="true" instead of being skipped, so item
        ''' positions are kept. Example: {"A", Nothing, "B"} writes three documento elements, the
        ''' middle one nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("documento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property documento() As String()
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_cliente() As String
            Get
                Return Me.id_clienteField
            End Get
            Set
                Me.id_clienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flattened layout as documento: each item becomes a produto element with codigo, qtd
        ''' and tipo children, and a Nothing item becomes a nil produto element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("produto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property produto() As produto()
            Get
                Return Me.produtoField
            End Get
            Set
                Me.produtoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remetente() As remetente
            Get
                Return Me.remetenteField
            End Get
            Set
                Me.remetenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valor_declarado() As String
            Get
                Return Me.valor_declaradoField
            End Get
            Set
                Me.valor_declaradoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' coletaReversa adds to coleta two optional Integers (ar and numero, each with a Specified
    ''' flag), three strings and the obj_col array of objeto. Its own elements are written after all
    ''' eight inherited coleta elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class coletaReversa
        Inherits coleta
        
        Private agField As String
        
        ''' <summary>
        ''' ar defaults to 0 and is written only when arSpecified is True. A value that is not a
        ''' valid Int32 on input makes deserialization fail.
        ''' </summary>
        Private arField As Integer
        
        Private arFieldSpecified As Boolean
        
        Private cartaoField As String
        
        ''' <summary>
        ''' numero is an Integer here, so unlike the string numero on pessoa it loses leading zeros:
        ''' input 007 is read back as 7 and written out as 7.
        ''' </summary>
        Private numeroField As Integer
        
        Private numeroFieldSpecified As Boolean
        
        Private obj_colField() As objeto
        
        Private servico_adicionalField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ag() As String
            Get
                Return Me.agField
            End Get
            Set
                Me.agField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ar() As Integer
            Get
                Return Me.arField
            End Get
            Set
                Me.arField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For ar to reach the XML, the caller must set this flag True. Assigning ar alone leaves
        ''' the flag False, and the element is dropped without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property arSpecified() As Boolean
            Get
                Return Me.arFieldSpecified
            End Get
            Set
                Me.arFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartao() As String
            Get
                Return Me.cartaoField
            End Get
            Set
                Me.cartaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As Integer
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same presence rule as arSpecified: with numero = 5 and this flag False, no numero
        ''' element is written. On reading, the flag becomes True only when the element was present,
        ''' which is how a received 0 is told apart from a missing one.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroSpecified() As Boolean
            Get
                Return Me.numeroFieldSpecified
            End Get
            Set
                Me.numeroFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like coleta.documento: one obj_col element per objeto, a nil element for each
        ''' Nothing item, and no elements at all when the array itself is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("obj_col", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property obj_col() As objeto()
            Get
                Return Me.obj_colField
            End Get
            Set
                Me.obj_colField = value
            End Set
        End Property
        
        ''' <summary>
        ''' servico_adicional is a single string, not a servicoAdicionalXML object, and the code
        ''' does not link the two.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servico_adicional() As String
            Get
                Return Me.servico_adicionalField
            End Get
            Set
                Me.servico_adicionalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' coletaSimultanea adds only two strings, obj and obs, written after the inherited coleta
    ''' elements. Having no numeric members, it has no Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class coletaSimultanea
        Inherits coleta
        
        ''' <summary>
        ''' obj is a single string, unlike coletaReversa.obj_col, which is an array of objeto.
        ''' </summary>
        Private objField As String
        
        Private obsField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property obj() As String
            Get
                Return Me.objField
            End Get
            Set
                Me.objField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property obs() As String
            Get
                Return Me.obsField
            End Get
            Set
                Me.obsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' valePostal is a flat record of twenty-eight members: twelve strings, eight Longs, five
    ''' Integers, two Doubles and one Date. Each Long, Double and Date member has a Specified flag,
    ''' eleven in all. The five Integer members have no flag, so they are always written, as 0 when
    ''' unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class valePostal
        
        Private cidNoCidadeField As String
        
        Private ctcCoAadministrativoField As String
        
        ''' <summary>
        ''' ctcNuContrato is a 64-bit Long paired with ctcNuContratoSpecified. Until that flag is
        ''' True, the number is left out of the XML even when it is nonzero.
        ''' </summary>
        Private ctcNuContratoField As Long
        
        Private ctcNuContratoFieldSpecified As Boolean
        
        Private ctcNuContratoEctField As Long
        
        Private ctcNuContratoEctFieldSpecified As Boolean
        
        Private cvpEdBairroField As String
        
        Private cvpEdClienteField As String
        
        Private cvpEdComplementoField As String
        
        Private cvpEdNumeroField As String
        
        Private cvpNoClienteField As String
        
        ''' <summary>
        ''' cvpNuCep is numeric, unlike pessoa.cep, which is text, so leading zeros are lost: an
        ''' input of 00123 is stored as 123 and written back as 123.
        ''' </summary>
        Private cvpNuCepField As Long
        
        Private cvpNuCepFieldSpecified As Boolean
        
        Private descricaoErroField As String
        
        Private estSgEstadoField As String
        
        ''' <summary>
        ''' The four monVar members and retornaCodErro have no Specified flag, so each is written on
        ''' every serialization. An unset one goes out as 0, and a missing element on input also
        ''' leaves 0, so the two cases cannot be told apart.
        ''' </summary>
        Private monVarTarifaAdicionalField As Integer
        
        Private monVarTarifaServicoField As Integer
        
        Private monVarValorDescontosField As Integer
        
        Private monVarValorImpostoField As Integer
        
        Private prsCoProdutoServicoField As Long
        
        Private prsCoProdutoServicoFieldSpecified As Boolean
        
        Private pveNuField As Long
        
        Private pveNuFieldSpecified As Boolean
        
        Private pveOrgNuAgenciaField As Long
        
        Private pveOrgNuAgenciaFieldSpecified As Boolean
        
        Private pveOrgNuAgenciaDesField As Long
        
        Private pveOrgNuAgenciaDesFieldSpecified As Boolean
        
        Private pveOrgNuAgenciaOriField As Long
        
        Private pveOrgNuAgenciaOriFieldSpecified As Boolean
        
        ''' <summary>
        ''' retornaCodErro sits beside the text member descricaoErro. Because it is an Integer, a
        ''' non-numeric value in a reply makes the whole deserialization fail rather than only this
        ''' member.
        ''' </summary>
        Private retornaCodErroField As Integer
        
        Private sitNoSituacaoField As String
        
        Private tlgTxDescricaoField As String
        
        ''' <summary>
        ''' Date value type with a Specified flag. When unset it holds the default #1/1/0001#, and
        ''' it is written, in xs:dateTime form, only if vapDhTransacaoSpecified is True.
        ''' </summary>
        Private vapDhTransacaoField As Date
        
        Private vapDhTransacaoFieldSpecified As Boolean
        
        Private vapNuEtiquetaEncomendaField As String
        
        ''' <summary>
        ''' A Double amount, so values are binary floating point: 0.1 is held as the nearest binary
        ''' fraction, and sums of such amounts can differ from exact decimal results in their last
        ''' digits.
        ''' </summary>
        Private vapVrCobradoEctField As Double
        
        Private vapVrCobradoEctFieldSpecified As Boolean
        
        Private vapVrNominalField As Double
        
        Private vapVrNominalFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cidNoCidade() As String
            Get
                Return Me.cidNoCidadeField
            End Get
            Set
                Me.cidNoCidadeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is the property name exactly as spelled here, so renaming the property
        ''' changes the element name and stops it from matching incoming XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctcCoAadministrativo() As String
            Get
                Return Me.ctcCoAadministrativoField
            End Get
            Set
                Me.ctcCoAadministrativoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctcNuContrato() As Long
            Get
                Return Me.ctcNuContratoField
            End Get
            Set
                Me.ctcNuContratoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ctcNuContratoSpecified() As Boolean
            Get
                Return Me.ctcNuContratoFieldSpecified
            End Get
            Set
                Me.ctcNuContratoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctcNuContratoEct() As Long
            Get
                Return Me.ctcNuContratoEctField
            End Get
            Set
                Me.ctcNuContratoEctField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ctcNuContratoEctSpecified() As Boolean
            Get
                Return Me.ctcNuContratoEctFieldSpecified
            End Get
            Set
                Me.ctcNuContratoEctFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpEdBairro() As String
            Get
                Return Me.cvpEdBairroField
            End Get
            Set
                Me.cvpEdBairroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpEdCliente() As String
            Get
                Return Me.cvpEdClienteField
            End Get
            Set
                Me.cvpEdClienteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpEdComplemento() As String
            Get
                Return Me.cvpEdComplementoField
            End Get
            Set
                Me.cvpEdComplementoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpEdNumero() As String
            Get
                Return Me.cvpEdNumeroField
            End Get
            Set
                Me.cvpEdNumeroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpNoCliente() As String
            Get
                Return Me.cvpNoClienteField
            End Get
            Set
                Me.cvpNoClienteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cvpNuCep() As Long
            Get
                Return Me.cvpNuCepField
            End Get
            Set
                Me.cvpNuCepField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cvpNuCepSpecified() As Boolean
            Get
                Return Me.cvpNuCepFieldSpecified
            End Get
            Set
                Me.cvpNuCepFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoErro() As String
            Get
                Return Me.descricaoErroField
            End Get
            Set
                Me.descricaoErroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estSgEstado() As String
            Get
                Return Me.estSgEstadoField
            End Get
            Set
                Me.estSgEstadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property monVarTarifaAdicional() As Integer
            Get
                Return Me.monVarTarifaAdicionalField
            End Get
            Set
                Me.monVarTarifaAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property monVarTarifaServico() As Integer
            Get
                Return Me.monVarTarifaServicoField
            End Get
            Set
                Me.monVarTarifaServicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property monVarValorDescontos() As Integer
            Get
                Return Me.monVarValorDescontosField
            End Get
            Set
                Me.monVarValorDescontosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property monVarValorImposto() As Integer
            Get
                Return Me.monVarValorImpostoField
            End Get
            Set
                Me.monVarValorImpostoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property prsCoProdutoServico() As Long
            Get
                Return Me.prsCoProdutoServicoField
            End Get
            Set
                Me.prsCoProdutoServicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property prsCoProdutoServicoSpecified() As Boolean
            Get
                Return Me.prsCoProdutoServicoFieldSpecified
            End Get
            Set
                Me.prsCoProdutoServicoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Long in the pveNu group has its own flag, and setting one flag has no effect on the
        ''' others. For example, setting only pveOrgNuAgenciaSpecified writes pveOrgNuAgencia but
        ''' not pveNu.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pveNu() As Long
            Get
                Return Me.pveNuField
            End Get
            Set
                Me.pveNuField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pveNuSpecified() As Boolean
            Get
                Return Me.pveNuFieldSpecified
            End Get
            Set
                Me.pveNuFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pveOrgNuAgencia() As Long
            Get
                Return Me.pveOrgNuAgenciaField
            End Get
            Set
                Me.pveOrgNuAgenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pveOrgNuAgenciaSpecified() As Boolean
            Get
                Return Me.pveOrgNuAgenciaFieldSpecified
            End Get
            Set
                Me.pveOrgNuAgenciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pveOrgNuAgenciaDes() As Long
            Get
                Return Me.pveOrgNuAgenciaDesField
            End Get
            Set
                Me.pveOrgNuAgenciaDesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pveOrgNuAgenciaDesSpecified() As Boolean
            Get
                Return Me.pveOrgNuAgenciaDesFieldSpecified
            End Get
            Set
                Me.pveOrgNuAgenciaDesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pveOrgNuAgenciaOri() As Long
            Get
                Return Me.pveOrgNuAgenciaOriField
            End Get
            Set
                Me.pveOrgNuAgenciaOriField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pveOrgNuAgenciaOriSpecified() As Boolean
            Get
                Return Me.pveOrgNuAgenciaOriFieldSpecified
            End Get
            Set
                Me.pveOrgNuAgenciaOriFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retornaCodErro() As Integer
            Get
                Return Me.retornaCodErroField
            End Get
            Set
                Me.retornaCodErroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sitNoSituacao() As String
            Get
                Return Me.sitNoSituacaoField
            End Get
            Set
                Me.sitNoSituacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tlgTxDescricao() As String
            Get
                Return Me.tlgTxDescricaoField
            End Get
            Set
                Me.tlgTxDescricaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vapDhTransacao() As Date
            Get
                Return Me.vapDhTransacaoField
            End Get
            Set
                Me.vapDhTransacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vapDhTransacaoSpecified() As Boolean
            Get
                Return Me.vapDhTransacaoFieldSpecified
            End Get
            Set
                Me.vapDhTransacaoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vapNuEtiquetaEncomenda() As String
            Get
                Return Me.vapNuEtiquetaEncomendaField
            End Get
            Set
                Me.vapNuEtiquetaEncomendaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vapVrCobradoEct() As Double
            Get
                Return Me.vapVrCobradoEctField
            End Get
            Set
                Me.vapVrCobradoEctField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vapVrCobradoEctSpecified() As Boolean
            Get
                Return Me.vapVrCobradoEctFieldSpecified
            End Get
            Set
                Me.vapVrCobradoEctFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' vapVrNominal sits beside vapVrCobradoEct, but the code computes no relation between
        ''' them. Each is emitted only under its own Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vapVrNominal() As Double
            Get
                Return Me.vapVrNominalField
            End Get
            Set
                Me.vapVrNominalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the eleven Specified flags in valePostal. Like the others, it is marked
        ''' XmlIgnore, starts False, and is set True on reading only when vapVrNominal is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property vapVrNominalSpecified() As Boolean
            Get
                Return Me.vapVrNominalFieldSpecified
            End Get
            Set
                Me.vapVrNominalFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
