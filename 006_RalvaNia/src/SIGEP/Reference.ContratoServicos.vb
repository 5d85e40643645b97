' Defines plain data classes that XmlSerializer maps to and from XML web service messages, so that
' service calls can pass them as typed objects instead of raw XML. Each class stores values in
' private fields behind get/set properties that hold no logic, and the XML attributes on those
' properties decide element names, namespaces, encodings and which values are written at all.
' Value-typed members are usually paired with a Boolean ...Specified property: the serializer
' writes the element only when that flag is True and sets it to True when reading finds the
' element, so a caller must assign the value and the flag together. The classes nest inside one
' another: a service record holds its binary payload record and a second service record, which
' holds additional services and a validity span, and an address holds posting units. Several of
' these links can run both ways, so a graph handed to the serializer must be kept free of loops,
' because XmlSerializer throws when it meets a circular reference.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SIGEP
    
    ''' <summary>
    ''' Holds only three text values, so it needs no Specified flags, and any of them left as
    ''' Nothing is simply omitted from the XML. Serializable also allows these types in runtime
    ''' serialization, DebuggerStepThrough makes the debugger step over the property bodies, and
    ''' DesignerCategory code keeps the IDE from opening the file in a designer view. XmlType binds
    ''' the type's schema name to the namespace given here, while each property's Form setting keeps
    ''' its child element unqualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class embalagemLRSMaster
        
        Private codigoField As String
        
        Private nomeField As String
        
        Private tipoField As String
        
        ''' <summary>
        ''' Form Unqualified writes the child element with no namespace, so it appears as a bare
        ''' codigo element even though the enclosing type belongs to the namespace set on the class.
        ''' Every property in this file uses the same setting.
        ''' </summary>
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
        Public Property nome() As String
            Get
                Return Me.nomeField
            End Get
            Set
                Me.nomeField = value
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
    ''' Stores a validity span twice, as Date values in dataInicial and dataFinal and as Integer
    ''' values in datajIni and datajFim, plus a Long id. All five are value types with a Specified
    ''' companion, so none of them reaches the XML unless its flag has been set to True. A new
    ''' instance therefore serializes as an empty element.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class vigenciaERP
        
        ''' <summary>
        ''' When the element is absent on read, this keeps the default Date value (Date.MinValue);
        ''' only dataFinalSpecified tells a received date from that default.
        ''' </summary>
        Private dataFinalField As Date
        
        ''' <summary>
        ''' False on a new instance, so assigning dataFinal alone is not enough for the date to be
        ''' sent.
        ''' </summary>
        Private dataFinalFieldSpecified As Boolean
        
        Private dataInicialField As Date
        
        Private dataInicialFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored and sent independently of dataFinal; nothing in this class converts between the
        ''' Integer and Date forms or keeps them in agreement.
        ''' </summary>
        Private datajFimField As Integer
        
        Private datajFimFieldSpecified As Boolean
        
        Private datajIniField As Integer
        
        Private datajIniFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long identifier which, unlike the ids of chancelaMaster and servicoERP, is optional on
        ''' the wire through idSpecified.
        ''' </summary>
        Private idField As Long
        
        Private idFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written in XML dateTime form, since no DataType on the attribute narrows it to a plain
        ''' date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataFinal() As Date
            Get
                Return Me.dataFinalField
            End Get
            Set
                Me.dataFinalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer finds it by name, the member
        ''' name plus Specified, reads it to decide whether dataFinal is written, and sets it to
        ''' True when reading finds a dataFinal element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataFinalSpecified() As Boolean
            Get
                Return Me.dataFinalFieldSpecified
            End Get
            Set
                Me.dataFinalFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing as dataFinal: set dataInicial and dataInicialSpecified together, or the
        ''' start date is dropped silently on send.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataInicial() As Date
            Get
                Return Me.dataInicialField
            End Get
            Set
                Me.dataInicialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataInicialSpecified() As Boolean
            Get
                Return Me.dataInicialFieldSpecified
            End Get
            Set
                Me.dataInicialFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer end value; for example, datajFim = 5 with datajFimSpecified left False produces
        ''' no datajFim element, and the receiver sees no end value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajFim() As Integer
            Get
                Return Me.datajFimField
            End Get
            Set
                Me.datajFimField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajFimSpecified() As Boolean
            Get
                Return Me.datajFimFieldSpecified
            End Get
            Set
                Me.datajFimFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer start value, carried by the same Specified rule as datajFim.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajIni() As Integer
            Get
                Return Me.datajIniField
            End Get
            Set
                Me.datajIniField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajIniSpecified() As Boolean
            Get
                Return Me.datajIniFieldSpecified
            End Get
            Set
                Me.datajIniFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting id without idSpecified = True sends no id element. Reading a message that lacks
        ''' it leaves id at 0 and this flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes an additional service, held in arrays of servicoERP.servicosAdicionais. The text
    ''' members codigo, descricao and sigla go out whenever they are not Nothing, while the Date,
    ''' the two Integers and the Integer id each depend on their own Specified flag.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class servicoAdicionalERP
        
        Private codigoField As String
        
        ''' <summary>
        ''' Date form of the update time. The Integer fields datajAtualizacao and horajAtualizacao
        ''' hold a second coding of the same moment, and nothing here keeps the three in step.
        ''' </summary>
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer date value, written only while datajAtualizacaoSpecified is True.
        ''' </summary>
        Private datajAtualizacaoField As Integer
        
        Private datajAtualizacaoFieldSpecified As Boolean
        
        Private descricaoField As String
        
        ''' <summary>
        ''' Integer time value, paired with horajAtualizacaoSpecified under the same rule.
        ''' </summary>
        Private horajAtualizacaoField As Integer
        
        Private horajAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer, while servicoERP and chancelaMaster use Long ids, so a received value outside
        ''' the Int32 range makes deserialization throw instead of being stored.
        ''' </summary>
        Private idField As Integer
        
        Private idFieldSpecified As Boolean
        
        Private siglaField As String
        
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
        Public Property dataAtualizacao() As Date
            Get
                Return Me.dataAtualizacaoField
            End Get
            Set
                Me.dataAtualizacaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True whenever dataAtualizacao is assigned for sending; the serializer never
        ''' sets it on the way out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataAtualizacaoSpecified() As Boolean
            Get
                Return Me.dataAtualizacaoFieldSpecified
            End Get
            Set
                Me.dataAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajAtualizacao() As Integer
            Get
                Return Me.datajAtualizacaoField
            End Get
            Set
                Me.datajAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajAtualizacaoSpecified() As Boolean
            Get
                Return Me.datajAtualizacaoFieldSpecified
            End Get
            Set
                Me.datajAtualizacaoFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property horajAtualizacao() As Integer
            Get
                Return Me.horajAtualizacaoField
            End Get
            Set
                Me.horajAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property horajAtualizacaoSpecified() As Boolean
            Get
                Return Me.horajAtualizacaoFieldSpecified
            End Get
            Set
                Me.horajAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional on the wire through idSpecified; an id of 0 with the flag False produces no
        ''' element rather than a zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string element, omitted when Nothing, and no length or format check is applied
        ''' here.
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
    ''' Holds a binary payload with a description, update date and Long id, plus the servicoSigep
    ''' entries linked to it. The id has no Specified flag, so it is always written, as 0 if never
    ''' set. Because servicoSigep.chancela can refer back to an instance of this class, filling both
    ''' sides of that link before serializing forms a loop that XmlSerializer rejects.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class chancelaMaster
        
        ''' <summary>
        ''' Raw bytes; the serializer converts them to base64 text and back, so callers deal only
        ''' with the byte array.
        ''' </summary>
        Private chancelaField As Byte()
        
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        Private descricaoField As String
        
        Private idField As Long
        
        ''' <summary>
        ''' Services linked to this record; each entry may carry this same object in its chancela
        ''' property.
        ''' </summary>
        Private servicosSigepField() As servicoSigep
        
        ''' <summary>
        ''' DataType base64Binary chooses base64 text for the byte array. For example, the three
        ''' bytes 1, 2, 3 are written as the four characters AQID.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property chancela() As Byte()
            Get
                Return Me.chancelaField
            End Get
            Set
                Me.chancelaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataAtualizacao() As Date
            Get
                Return Me.dataAtualizacaoField
            End Get
            Set
                Me.dataAtualizacaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only optional value in this class; descricao and the byte array are left out when
        ''' Nothing, and id is always present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataAtualizacaoSpecified() As Boolean
            Get
                Return Me.dataAtualizacaoFieldSpecified
            End Get
            Set
                Me.dataAtualizacaoFieldSpecified = value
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
        ''' With no idSpecified partner, this element is always emitted, so an unset id is sent as
        ''' 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Placing XmlElement on an array writes the items as repeated sibling servicosSigep
        ''' elements directly inside this element, with no wrapper element. IsNullable True makes a
        ''' Nothing item appear as an element marked xsi:nil, so it keeps its place in the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("servicosSigep", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property servicosSigep() As servicoSigep()
            Get
                Return Me.servicosSigepField
            End Get
            Set
                Me.servicosSigepField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one service record and links it to a chancelaMaster and to a servicoERP. Both of
    ''' those types can point back to a servicoSigep, so when a graph holds both directions, one
    ''' side has to be Nothing before serializing, or XmlSerializer throws on the circular
    ''' reference. categoriaServico and the two Boolean requirements are optional through Specified
    ''' flags, while imitm and servico are always written.
    ''' </summary>
    <System.Serializable(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773")>  _
    Public Class servicoSigep
        
        ''' <summary>
        ''' Stored with a presence flag; unless categoriaServicoSpecified is True the category is
        ''' not sent, and on read it holds the type's default.
        ''' </summary>
        Private categoriaServicoField As categoriaServico
        
        Private categoriaServicoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested inline as a full chancelaMaster element; this element goes out only when the
        ''' reference is not Nothing.
        ''' </summary>
        Private chancelaField As chancelaMaster
        
        ''' <summary>
        ''' With its Specified flag False, the element is omitted and the property still reads
        ''' False, so only exigeDimensoesSpecified separates "not sent" from an explicit False.
        ''' </summary>
        Private exigeDimensoesField As Boolean
        
        Private exigeDimensoesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same three-way meaning as exigeDimensoes: True, False, or absent when
        ''' exigeValorCobrarSpecified is False.
        ''' </summary>
        Private exigeValorCobrarField As Boolean
        
        Private exigeValorCobrarFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long with no presence flag, so always written and 0 by default; servico below follows
        ''' the same rule.
        ''' </summary>
        Private imitmField As Long
        
        ''' <summary>
        ''' Kept as a string, so whatever text arrives is passed through unparsed and unchecked;
        ''' remessaAgrupada is handled the same way.
        ''' </summary>
        Private pagamentoEntregaField As String
        
        Private remessaAgrupadaField As String
        
        Private servicoField As Long
        
        ''' <summary>
        ''' Nested servicoERP whose own servicoSigep property can point back here, forming the loop
        ''' that serialization cannot follow.
        ''' </summary>
        Private servicoERPField As servicoERP
        
        Private ssiCoCodigoPostalField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaServico() As categoriaServico
            Get
                Return Me.categoriaServicoField
            End Get
            Set
                Me.categoriaServicoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializer-only presence flag. Setting categoriaServico without it sends nothing, and
        ''' after a read it is True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaServicoSpecified() As Boolean
            Get
                Return Me.categoriaServicoFieldSpecified
            End Get
            Set
                Me.categoriaServicoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property chancela() As chancelaMaster
            Get
                Return Me.chancelaField
            End Get
            Set
                Me.chancelaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property exigeDimensoes() As Boolean
            Get
                Return Me.exigeDimensoesField
            End Get
            Set
                Me.exigeDimensoesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exigeDimensoesSpecified() As Boolean
            Get
                Return Me.exigeDimensoesFieldSpecified
            End Get
            Set
                Me.exigeDimensoesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property exigeValorCobrar() As Boolean
            Get
                Return Me.exigeValorCobrarField
            End Get
            Set
                Me.exigeValorCobrarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property exigeValorCobrarSpecified() As Boolean
            Get
                Return Me.exigeValorCobrarFieldSpecified
            End Get
            Set
                Me.exigeValorCobrarFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property imitm() As Long
            Get
                Return Me.imitmField
            End Get
            Set
                Me.imitmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pagamentoEntrega() As String
            Get
                Return Me.pagamentoEntregaField
            End Get
            Set
                Me.pagamentoEntregaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remessaAgrupada() As String
            Get
                Return Me.remessaAgrupadaField
            End Get
            Set
                Me.remessaAgrupadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always emitted, since no servicoSpecified exists; a record built without this value goes
        ''' out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servico() As Long
            Get
                Return Me.servicoField
            End Get
            Set
                Me.servicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicoERP() As servicoERP
            Get
                Return Me.servicoERPField
            End Get
            Set
                Me.servicoERPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text element; no format rules are applied in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ssiCoCodigoPostal() As String
            Get
                Return Me.ssiCoCodigoPostalField
            End Get
            Set
                Me.ssiCoCodigoPostalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Largest record here: text code and description, a Date update time alongside Integer date
    ''' and time codings, a Long id, two code and description pairs, a vigenciaERP span, an array of
    ''' servicoAdicionalERP and a link back to a servicoSigep. Only the three update-time members
    ''' have presence flags; the id is always written.
    ''' </summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class servicoERP
        
        Private codigoField As String
        
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        Private datajAtualizacaoField As Integer
        
        Private datajAtualizacaoFieldSpecified As Boolean
        
        Private descricaoField As String
        
        Private horajAtualizacaoField As Integer
        
        Private horajAtualizacaoFieldSpecified As Boolean
        
        Private idField As Long
        
        ''' <summary>
        ''' Back link to a servicoSigep whose servicoERP may be this same object; filling both
        ''' before serializing makes a loop that the serializer rejects.
        ''' </summary>
        Private servicoSigepField As servicoSigep
        
        ''' <summary>
        ''' Additional services, written as repeated servicosAdicionais elements directly inside
        ''' this element.
        ''' </summary>
        Private servicosAdicionaisField() As servicoAdicionalERP
        
        Private tipo1CodigoField As String
        
        Private tipo1DescricaoField As String
        
        Private tipo2CodigoField As String
        
        Private tipo2DescricaoField As String
        
        ''' <summary>
        ''' Nested validity span; each of its members still needs its own Specified flag to appear,
        ''' even when this reference is set.
        ''' </summary>
        Private vigenciaField As vigenciaERP
        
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
        Public Property dataAtualizacao() As Date
            Get
                Return Me.dataAtualizacaoField
            End Get
            Set
                Me.dataAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataAtualizacaoSpecified() As Boolean
            Get
                Return Me.dataAtualizacaoFieldSpecified
            End Get
            Set
                Me.dataAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer date coding beside dataAtualizacao; for example, setting only datajAtualizacao
        ''' and its flag sends that element while dataAtualizacao stays absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajAtualizacao() As Integer
            Get
                Return Me.datajAtualizacaoField
            End Get
            Set
                Me.datajAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajAtualizacaoSpecified() As Boolean
            Get
                Return Me.datajAtualizacaoFieldSpecified
            End Get
            Set
                Me.datajAtualizacaoFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property horajAtualizacao() As Integer
            Get
                Return Me.horajAtualizacaoField
            End Get
            Set
                Me.horajAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property horajAtualizacaoSpecified() As Boolean
            Get
                Return Me.horajAtualizacaoFieldSpecified
            End Get
            Set
                Me.horajAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long id with no presence flag, always written and 0 by default, while
        ''' servicoAdicionalERP uses an optional Integer id.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicoSigep() As servicoSigep
            Get
                Return Me.servicoSigepField
            End Get
            Set
                Me.servicoSigepField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable True writes a Nothing entry as an xsi:nil element, so the receiver keeps the
        ''' same item count and positions as the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("servicosAdicionais", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property servicosAdicionais() As servicoAdicionalERP()
            Get
                Return Me.servicosAdicionaisField
            End Get
            Set
                Me.servicosAdicionaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The two type code and description pairs are separate flat strings rather than a
        ''' collection, and each is written as its own element only when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo1Codigo() As String
            Get
                Return Me.tipo1CodigoField
            End Get
            Set
                Me.tipo1CodigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo1Descricao() As String
            Get
                Return Me.tipo1DescricaoField
            End Get
            Set
                Me.tipo1DescricaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo2Codigo() As String
            Get
                Return Me.tipo2CodigoField
            End Get
            Set
                Me.tipo2CodigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo2Descricao() As String
            Get
                Return Me.tipo2DescricaoField
            End Get
            Set
                Me.tipo2DescricaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vigencia() As vigenciaERP
            Get
                Return Me.vigenciaField
            End Get
            Set
                Me.vigenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Address record made of strings and a Long id, holding the posting units located at it. Each
    ''' unidadePostagemERP in that array can also hold an endereco, so a unit whose endereco points
    ''' back to the containing address creates a loop that cannot be serialized.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class enderecoERP
        
        Private bairroField As String
        
        ''' <summary>
        ''' Held as text, so leading zeros and any separators survive the round trip unchanged.
        ''' </summary>
        Private cepField As String
        
        Private cidadeField As String
        
        Private complementoField As String
        
        Private complemento2Field As String
        
        ''' <summary>
        ''' Backing store for the property declared as [end].
        ''' </summary>
        Private endField As String
        
        Private idField As Long
        
        Private ufField As String
        
        Private unidadesPostagemField() As unidadePostagemERP
        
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
        Public Property complemento2() As String
            Get
                Return Me.complemento2Field
            End Get
            Set
                Me.complemento2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets let End, a Visual Basic keyword, serve as the property name; the element
        ''' name comes from the property name, so the XML element is end.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property [end]() As String
            Get
                Return Me.endField
            End Get
            Set
                Me.endField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, since no Specified flag exists; an unset id goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        
        ''' <summary>
        ''' Posting units appear as repeated unidadesPostagem elements inside the address, and
        ''' Nothing entries are kept as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("unidadesPostagem", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property unidadesPostagem() As unidadePostagemERP()
            Get
                Return Me.unidadesPostagemField
            End Get
            Set
                Me.unidadesPostagemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes a posting unit with text id, name, status, type and regional directorate, plus its
    ''' address. The id is a String, unlike the numeric ids elsewhere, so no numeric range applies
    ''' and leading zeros are preserved. Since every member is a reference type, none needs a
    ''' Specified flag, and any member left as Nothing is omitted.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class unidadePostagemERP
        
        Private diretoriaRegionalField As String
        
        ''' <summary>
        ''' Nested address; if that address also lists this unit in unidadesPostagem, the two
        ''' objects form a loop that the serializer rejects.
        ''' </summary>
        Private enderecoField As enderecoERP
        
        Private idField As String
        
        Private nomeField As String
        
        ''' <summary>
        ''' Free text with no fixed set of values enforced here; tipo below is handled the same way.
        ''' </summary>
        Private statusField As String
        
        Private tipoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diretoriaRegional() As String
            Get
                Return Me.diretoriaRegionalField
            End Get
            Set
                Me.diretoriaRegionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property endereco() As enderecoERP
            Get
                Return Me.enderecoField
            End Get
            Set
                Me.enderecoField = value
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
        Public Property nome() As String
            Get
                Return Me.nomeField
            End Get
            Set
                Me.nomeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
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
    ''' Two-part key made of a Long diretoria and a String numero. Neither has a Specified flag, so
    ''' diretoria is always written (as 0 if never set), while numero is written only when it is not
    ''' Nothing.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class contratoERPPK
        
        Private diretoriaField As Long
        
        ''' <summary>
        ''' Text rather than a number, so a value such as 0012 keeps its leading zeros.
        ''' </summary>
        Private numeroField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diretoria() As Long
            Get
                Return Me.diretoriaField
            End Get
            Set
                Me.diretoriaField = value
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
    End Class
    
    ''' <summary>
    ''' Holds a numeric code, a text name and a text value, and appears as entries of
    ''' usuarioInstalacao.parametros. The Long code is always written, the two strings are omitted
    ''' when Nothing, and the value stays as text whatever kind of data it holds.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class parametroMaster
        
        Private prmCoParametroField As Long
        
        Private prmTxParametroField As String
        
        ''' <summary>
        ''' No parsing or type check is applied, so a caller reading a number or date from here has
        ''' to convert the text itself.
        ''' </summary>
        Private prmTxValorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property prmCoParametro() As Long
            Get
                Return Me.prmCoParametroField
            End Get
            Set
                Me.prmCoParametroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property prmTxParametro() As String
            Get
                Return Me.prmTxParametroField
            End Get
            Set
                Me.prmTxParametroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property prmTxValor() As String
            Get
                Return Me.prmTxValorField
            End Get
            Set
                Me.prmTxValorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' User record holding three Dates, an id and a status, each paired with a Specified flag, plus
    ''' login, name, password text, password hash text, validity text, a nested gerenteConta and a
    ''' list of parametroMaster. Here the id is optional, so an instance with idSpecified False is
    ''' sent with no id element at all, instead of an id of 0.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class usuarioInstalacao
        
        ''' <summary>
        ''' Update date, sent only while dataAtualizacaoSpecified is True; dataInclusao and
        ''' dataSenha follow the same rule.
        ''' </summary>
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        Private dataInclusaoField As Date
        
        Private dataInclusaoFieldSpecified As Boolean
        
        Private dataSenhaField As Date
        
        Private dataSenhaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested gerenteConta element, omitted when Nothing; its contents follow that type's own
        ''' mapping.
        ''' </summary>
        Private gerenteMasterField As gerenteConta
        
        ''' <summary>
        ''' Stored and written as a plain string; this class does not derive it from senha, so
        ''' changing one leaves the other as it was.
        ''' </summary>
        Private hashSenhaField As String
        
        Private idField As Long
        
        Private idFieldSpecified As Boolean
        
        Private loginField As String
        
        Private nomeField As String
        
        ''' <summary>
        ''' Parameters written as repeated parametros elements directly inside the user element,
        ''' with Nothing entries kept as xsi:nil elements.
        ''' </summary>
        Private parametrosField() As parametroMaster
        
        ''' <summary>
        ''' Ordinary string element, sent whenever it is not Nothing, just like hashSenha.
        ''' </summary>
        Private senhaField As String
        
        ''' <summary>
        ''' Stored with a presence flag; unless statusSpecified is True, no status is sent, and on
        ''' read it holds the type's default.
        ''' </summary>
        Private statusField As statusUsuario
        
        Private statusFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string rather than a Date, so nothing is parsed on read and the text keeps whatever
        ''' format the sender used.
        ''' </summary>
        Private validadeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataAtualizacao() As Date
            Get
                Return Me.dataAtualizacaoField
            End Get
            Set
                Me.dataAtualizacaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataAtualizacaoSpecified() As Boolean
            Get
                Return Me.dataAtualizacaoFieldSpecified
            End Get
            Set
                Me.dataAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataInclusao() As Date
            Get
                Return Me.dataInclusaoField
            End Get
            Set
                Me.dataInclusaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataInclusaoSpecified() As Boolean
            Get
                Return Me.dataInclusaoFieldSpecified
            End Get
            Set
                Me.dataInclusaoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataSenha() As Date
            Get
                Return Me.dataSenhaField
            End Get
            Set
                Me.dataSenhaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataSenhaSpecified() As Boolean
            Get
                Return Me.dataSenhaFieldSpecified
            End Get
            Set
                Me.dataSenhaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gerenteMaster() As gerenteConta
            Get
                Return Me.gerenteMasterField
            End Get
            Set
                Me.gerenteMasterField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hashSenha() As String
            Get
                Return Me.hashSenhaField
            End Get
            Set
                Me.hashSenhaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for id to be sent; after a read it shows whether the message carried an id.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property login() As String
            Get
                Return Me.loginField
            End Get
            Set
                Me.loginField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute("parametros", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property parametros() As parametroMaster()
            Get
                Return Me.parametrosField
            End Get
            Set
                Me.parametrosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property senha() As String
            Get
                Return Me.senhaField
            End Get
            Set
                Me.senhaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As statusUsuario
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializer-only flag for status, set automatically on read and required on write before
        ''' the status element appears.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property statusSpecified() As Boolean
            Get
                Return Me.statusFieldSpecified
            End Get
            Set
                Me.statusFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property validade() As String
            Get
                Return Me.validadeField
            End Get
            Set
                Me.validadeField = value
            End Set
        End Property
    End Class
End Namespace
