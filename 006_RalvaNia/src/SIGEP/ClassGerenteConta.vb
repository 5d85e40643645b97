' Four data classes carry an account manager, an ERP client, a contract and a posting card to and
' from XML through XmlSerializer, each type bound to the XML namespace given in its XmlType
' attribute. Every member is a private field behind a property that returns or stores it
' unchanged; nothing is validated, converted or derived. The classes form a graph: a manager lists
' visible clients, a client lists contracts and managers, a contract lists posting cards and
' points to one client, and a posting card lists contracts again. Value-typed members are paired
' with an XmlIgnore'd Specified flag that decides whether their element is written, while
' reference-typed members are written only when not Nothing. Option Strict Off lets code in this
' file make implicit narrowing conversions, which are checked only at run time.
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
    ''' Account manager record. Its clientesVisiveis items are clienteERP objects whose own
    ''' gerenteConta array can list managers again, so a graph that points a client back at a
    ''' manager containing it is a cycle, and XmlSerializer throws InvalidOperationException when
    ''' asked to write one; only acyclic graphs can be serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class gerenteConta
        
        ''' <summary>
        ''' Holds the array reference as assigned; it starts as Nothing, and then no
        ''' clientesVisiveis element is written at all.
        ''' </summary>
        Private clientesVisiveisField() As clienteERP
        
        ''' <summary>
        ''' Date is a value type, so this holds 1/1/0001 00:00 until set and can never be Nothing;
        ''' absence is tracked by the flag below instead.
        ''' </summary>
        Private dataAtualizacaoField As Date
        
        ''' <summary>
        ''' XmlSerializer writes dataAtualizacao only while this is True and sets it to True when it
        ''' reads that element, so after reading, False means the element was absent rather than
        ''' that the date is 1/1/0001.
        ''' </summary>
        Private dataAtualizacaoFieldSpecified As Boolean
        
        Private dataInclusaoField As Date
        
        ''' <summary>
        ''' Starts False, so a newly built manager omits dataInclusao from its XML until the caller
        ''' sets this flag, even if the date itself was assigned.
        ''' </summary>
        Private dataInclusaoFieldSpecified As Boolean
        
        Private dataSenhaField As Date
        
        ''' <summary>
        ''' Same pairing for dataSenhaField; the Date and the flag change independently, and neither
        ''' setter touches the other.
        ''' </summary>
        Private dataSenhaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings need no Specified flag: a Nothing value is simply left out of the output, and a
        ''' missing element leaves this Nothing after reading.
        ''' </summary>
        Private loginField As String
        
        Private matriculaField As String
        
        Private senhaField As String
        
        ''' <summary>
        ''' Paired with statusFieldSpecified below; the element is emitted only when that flag is
        ''' True.
        ''' </summary>
        Private statusField As statusGerente
        
        Private statusFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with tipoGerenteFieldSpecified; leaving the flag False drops the element whatever
        ''' value this holds.
        ''' </summary>
        Private tipoGerenteField As tipoGerente
        
        Private tipoGerenteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of usuarioInstalacao items, serialized the same unwrapped way as
        ''' clientesVisiveisField.
        ''' </summary>
        Private usuariosInstalacaoField() As usuarioInstalacao
        
        ''' <summary>
        ''' Kept as a String, not a Date, so no date format or range is checked on read or write.
        ''' </summary>
        Private validadeField As String
        
        ''' <summary>
        ''' Each array item becomes its own clientesVisiveis element with no wrapping list element.
        ''' Because IsNullable is True, a Nothing item is written as an element marked xsi:nil
        ''' instead of being dropped: an array of three clients with the middle one Nothing yields
        ''' three clientesVisiveis elements, the second nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("clientesVisiveis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property clientesVisiveis() As clienteERP()
            Get
                ' Returns the stored array itself, so changing an element through the result
                ' changes this manager's data.
                Return Me.clientesVisiveisField
            End Get
            Set
                Me.clientesVisiveisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unqualified form writes this child element without the type's namespace; XML that puts
        ''' the namespace on the child would not match, and the value would stay unset after
        ''' reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataAtualizacao() As Date
            Get
                Return Me.dataAtualizacaoField
            End Get
            Set
                ' Assigning a date here does not set dataAtualizacaoSpecified; both must be set
                ' for the date to reach the XML.
                Me.dataAtualizacaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it only by the name
        ''' pattern member name plus Specified, so renaming either property breaks the pairing
        ''' without any error.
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
        
        ''' <summary>
        ''' Written as xs:dateTime only while dataInclusaoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataInclusao() As Date
            Get
                Return Me.dataInclusaoField
            End Get
            Set
                Me.dataInclusaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read by XmlSerializer before writing dataInclusao and set by it after reading that
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataInclusaoSpecified() As Boolean
            Get
                Return Me.dataInclusaoFieldSpecified
            End Get
            Set
                Me.dataInclusaoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule as dataAtualizacao: the value reaches the XML only together with
        ''' dataSenhaSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataSenha() As Date
            Get
                Return Me.dataSenhaField
            End Get
            Set
                Me.dataSenhaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stays False after reading unless a dataSenha element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataSenhaSpecified() As Boolean
            Get
                Return Me.dataSenhaFieldSpecified
            End Get
            Set
                Me.dataSenhaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a plain string element whenever the value is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property login() As String
            Get
                Return Me.loginField
            End Get
            Set
                Me.loginField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same handling as login: present in the XML exactly when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property matricula() As String
            Get
                Return Me.matriculaField
            End Get
            Set
                Me.matriculaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized as given, with no transformation in either direction.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property senha() As String
            Get
                Return Me.senhaField
            End Get
            Set
                Me.senhaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Emitted only when statusSpecified is True; the default value of the type is what a
        ''' reader sees when the element was absent, so check statusSpecified first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As statusGerente
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Couples to status by name; the pair must be set together when building a manager to
        ''' send.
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
        
        ''' <summary>
        ''' The property shares its name with its type; its element is written only when
        ''' tipoGerenteSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoGerente() As tipoGerente
            Get
                Return Me.tipoGerenteField
            End Get
            Set
                Me.tipoGerenteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False both on a new object and after reading XML that lacks tipoGerente.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoGerenteSpecified() As Boolean
            Get
                Return Me.tipoGerenteFieldSpecified
            End Get
            Set
                Me.tipoGerenteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each usuarioInstalacao item is its own element with no wrapper; Nothing items are
        ''' written as nil elements because IsNullable is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("usuariosInstalacao", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property usuariosInstalacao() As usuarioInstalacao()
            Get
                Return Me.usuariosInstalacaoField
            End Get
            Set
                Me.usuariosInstalacaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free-text element; nothing here parses it as a date or compares it with the Date
        ''' members.
        ''' </summary>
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
    
    ''' <summary>
    ''' ERP client record. It sits in the middle of the graph: managers list it through
    ''' clientesVisiveis, it lists managers through gerenteConta, and its contracts can point back
    ''' to it through contratoERP.cliente, so any such back-reference must be broken before the
    ''' object can be serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class clienteERP
        
        ''' <summary>
        ''' Held as a String, so any formatting or leading zeros survive unchanged.
        ''' </summary>
        Private cnpjField As String
        
        ''' <summary>
        ''' Contracts of this client; each contratoERP may also hold this client in its cliente
        ''' member, which would make a cycle.
        ''' </summary>
        Private contratosField() As contratoERP
        
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer form of the update date, serialized separately from the Date form; nothing keeps
        ''' the two in agreement.
        ''' </summary>
        Private datajAtualizacaoField As Integer
        
        Private datajAtualizacaoFieldSpecified As Boolean
        
        Private descricaoStatusClienteField As String
        
        Private gerenteContaField() As gerenteConta
        
        ''' <summary>
        ''' Long here, while contratoERP and cartaoPostagemERP declare horajAtualizacao as Integer.
        ''' With Option Strict Off, copying this value into either of those compiles, but a value
        ''' above 2147483647, say 3000000000, throws OverflowException at run time.
        ''' </summary>
        Private horajAtualizacaoField As Long
        
        Private horajAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long with no Specified flag, so id is always written, as 0 when never set, and an absent
        ''' element reads back as 0 as well.
        ''' </summary>
        Private idField As Long
        
        Private inscricaoEstadualField As String
        
        Private nomeField As String
        
        ''' <summary>
        ''' Kept apart from descricaoStatusClienteField; setting one does not update the other.
        ''' </summary>
        Private statusCodigoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cnpj() As String
            Get
                Return Me.cnpjField
            End Get
            Set
                Me.cnpjField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as one unwrapped contratos element per item, nil for Nothing items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("contratos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property contratos() As contratoERP()
            Get
                Return Me.contratosField
            End Get
            Set
                Me.contratosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while dataAtualizacaoSpecified is True.
        ''' </summary>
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
        ''' XmlSerializer checks this before writing dataAtualizacao and sets it after reading that
        ''' element.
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
        
        ''' <summary>
        ''' Integer element emitted only when datajAtualizacaoSpecified is True; an unset value and
        ''' a value of 0 look the same here without that flag.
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
        
        ''' <summary>
        ''' Governs datajAtualizacao only; the Date form has its own flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajAtualizacaoSpecified() As Boolean
            Get
                Return Me.datajAtualizacaoFieldSpecified
            End Get
            Set
                Me.datajAtualizacaoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string element, left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoStatusCliente() As String
            Get
                Return Me.descricaoStatusClienteField
            End Get
            Set
                Me.descricaoStatusClienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each manager in the array becomes a gerenteConta element; a manager whose
        ''' clientesVisiveis contains this client closes a cycle and makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("gerenteConta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property gerenteConta() As gerenteConta()
            Get
                Return Me.gerenteContaField
            End Get
            Set
                Me.gerenteContaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long, unlike the Integer horajAtualizacao of the contract and card classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property horajAtualizacao() As Long
            Get
                Return Me.horajAtualizacaoField
            End Get
            Set
                Me.horajAtualizacaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for horajAtualizacao to reach the XML.
        ''' </summary>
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
        ''' Always serialized, since it has no Specified companion.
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
        ''' Stored as text, so any formatting survives unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inscricaoEstadual() As String
            Get
                Return Me.inscricaoEstadualField
            End Get
            Set
                Me.inscricaoEstadualField = value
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
        
        ''' <summary>
        ''' Independent of descricaoStatusCliente; both are written whenever not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property statusCodigo() As String
            Get
                Return Me.statusCodigoField
            End Get
            Set
                Me.statusCodigoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Contract record. It links downward to posting cards and back up to one client, and each card
    ''' can list contracts again. Every date is held three ways, as a Date with a flag, as a
    ''' DDMMYYYY String and as an Integer with a flag, and each form is serialized on its own with
    ''' nothing synchronising them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class contratoERP
        
        ''' <summary>
        ''' Cards under this contract; a card whose contratos lists this contract again forms a
        ''' cycle.
        ''' </summary>
        Private cartoesPostagemField() As cartaoPostagemERP
        
        ''' <summary>
        ''' Single back-reference to the owning client; written as a nested element when not
        ''' Nothing.
        ''' </summary>
        Private clienteField As clienteERP
        
        ''' <summary>
        ''' Long with no flag, so codigoCliente is always written, 0 if never assigned, and may
        ''' differ from the id of the client in clienteField since nothing links them.
        ''' </summary>
        Private codigoClienteField As Long
        
        Private codigoDiretoriaField As String
        
        ''' <summary>
        ''' Nested key object, written only when not Nothing.
        ''' </summary>
        Private contratoPKField As contratoERPPK
        
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text form of dataAtualizacaoField. Assigning a new Date leaves this string unchanged, so
        ''' both must be set when both are sent.
        ''' </summary>
        Private dataAtualizacaoDDMMYYYYField As String
        
        ''' <summary>
        ''' End of the contract period as a Date; serialized only while its flag is True.
        ''' </summary>
        Private dataVigenciaFimField As Date
        
        Private dataVigenciaFimFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text twin of dataVigenciaFimField, written whenever not Nothing regardless of that
        ''' Date's flag.
        ''' </summary>
        Private dataVigenciaFimDDMMYYYYField As String
        
        ''' <summary>
        ''' Start of the contract period as a Date; no check compares it with dataVigenciaFimField.
        ''' </summary>
        Private dataVigenciaInicioField As Date
        
        Private dataVigenciaInicioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text twin of dataVigenciaInicioField with the same independence from the Date.
        ''' </summary>
        Private dataVigenciaInicioDDMMYYYYField As String
        
        ''' <summary>
        ''' Integer form of the update date, with its own Specified flag.
        ''' </summary>
        Private datajAtualizacaoField As Integer
        
        Private datajAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer form of the end date; it and the Date and String forms can disagree since each
        ''' is set separately.
        ''' </summary>
        Private datajVigenciaFimField As Integer
        
        Private datajVigenciaFimFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer form of the start date, written only when its flag is True.
        ''' </summary>
        Private datajVigenciaInicioField As Integer
        
        Private datajVigenciaInicioFieldSpecified As Boolean
        
        Private descricaoDiretoriaRegionalField As String
        
        Private descricaoStatusField As String
        
        ''' <summary>
        ''' Nested object of type unidadePostagemERP, written only when not Nothing.
        ''' </summary>
        Private diretoriaRegionalField As unidadePostagemERP
        
        ''' <summary>
        ''' Integer here, while clienteERP uses Long for the same name.
        ''' </summary>
        Private horajAtualizacaoField As Integer
        
        Private horajAtualizacaoFieldSpecified As Boolean
        
        Private statusCodigoField As String
        
        ''' <summary>
        ''' Each card is one unwrapped cartoesPostagem element; Nothing items become nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("cartoesPostagem", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property cartoesPostagem() As cartaoPostagemERP()
            Get
                Return Me.cartoesPostagemField
            End Get
            Set
                Me.cartoesPostagemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Specified flag is needed because a Nothing reference already means omission.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cliente() As clienteERP
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Emitted in every serialization, even when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoCliente() As Long
            Get
                Return Me.codigoClienteField
            End Get
            Set
                Me.codigoClienteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDiretoria() As String
            Get
                Return Me.codigoDiretoriaField
            End Get
            Set
                Me.codigoDiretoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a nested element named contratoPK using the key type's own mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property contratoPK() As contratoERPPK
            Get
                Return Me.contratoPKField
            End Get
            Set
                Me.contratoPKField = value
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
        ''' Controls only the Date form; dataAtualizacaoDDMMYYYY and datajAtualizacao are written by
        ''' their own rules.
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
        
        ''' <summary>
        ''' Written whenever not Nothing; no format check is applied to the text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataAtualizacaoDDMMYYYY() As String
            Get
                Return Me.dataAtualizacaoDDMMYYYYField
            End Get
            Set
                Me.dataAtualizacaoDDMMYYYYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when dataVigenciaFimSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaFim() As Date
            Get
                Return Me.dataVigenciaFimField
            End Get
            Set
                Me.dataVigenciaFimField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by XmlSerializer after it reads a dataVigenciaFim element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataVigenciaFimSpecified() As Boolean
            Get
                Return Me.dataVigenciaFimFieldSpecified
            End Get
            Set
                Me.dataVigenciaFimFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of dataVigenciaFim: both can be sent with different dates.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaFimDDMMYYYY() As String
            Get
                Return Me.dataVigenciaFimDDMMYYYYField
            End Get
            Set
                Me.dataVigenciaFimDDMMYYYYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when dataVigenciaInicioSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaInicio() As Date
            Get
                Return Me.dataVigenciaInicioField
            End Get
            Set
                Me.dataVigenciaInicioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False on a new contract, so the start date is omitted until this is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataVigenciaInicioSpecified() As Boolean
            Get
                Return Me.dataVigenciaInicioFieldSpecified
            End Get
            Set
                Me.dataVigenciaInicioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text start date, emitted whenever not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaInicioDDMMYYYY() As String
            Get
                Return Me.dataVigenciaInicioDDMMYYYYField
            End Get
            Set
                Me.dataVigenciaInicioDDMMYYYYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer update date, written under datajAtualizacaoSpecified.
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
        
        ''' <summary>
        ''' Integer end date, written under datajVigenciaFimSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajVigenciaFim() As Integer
            Get
                Return Me.datajVigenciaFimField
            End Get
            Set
                Me.datajVigenciaFimField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajVigenciaFimSpecified() As Boolean
            Get
                Return Me.datajVigenciaFimFieldSpecified
            End Get
            Set
                Me.datajVigenciaFimFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer start date, written under datajVigenciaInicioSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajVigenciaInicio() As Integer
            Get
                Return Me.datajVigenciaInicioField
            End Get
            Set
                Me.datajVigenciaInicioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajVigenciaInicioSpecified() As Boolean
            Get
                Return Me.datajVigenciaInicioFieldSpecified
            End Get
            Set
                Me.datajVigenciaInicioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text, kept apart from the nested diretoriaRegional object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoDiretoriaRegional() As String
            Get
                Return Me.descricaoDiretoriaRegionalField
            End Get
            Set
                Me.descricaoDiretoriaRegionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoStatus() As String
            Get
                Return Me.descricaoStatusField
            End Get
            Set
                Me.descricaoStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a nested element when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diretoriaRegional() As unidadePostagemERP
            Get
                Return Me.diretoriaRegionalField
            End Get
            Set
                Me.diretoriaRegionalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, so assigning a Long from clienteERP.horajAtualizacao above 2147483647 throws
        ''' OverflowException under Option Strict Off.
        ''' </summary>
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
        ''' Status code string, kept separate from descricaoStatus.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property statusCodigo() As String
            Get
                Return Me.statusCodigoField
            End Get
            Set
                Me.statusCodigoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Posting card record. Unlike contratoERP it holds each date only as a flagged Date and a
    ''' flagged Integer, with no DDMMYYYY strings, and its contratos array can point back to
    ''' contracts that list this card, which makes a cycle that XmlSerializer cannot write.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cliente.bean.master.sigep.bsb.correios.com.br/")>  _
    Public Class cartaoPostagemERP
        
        Private codigoAdministrativoField As String
        
        ''' <summary>
        ''' Back-links to contracts, serialized unwrapped with nil for Nothing items.
        ''' </summary>
        Private contratosField() As contratoERP
        
        Private dataAtualizacaoField As Date
        
        Private dataAtualizacaoFieldSpecified As Boolean
        
        Private dataVigenciaFimField As Date
        
        Private dataVigenciaFimFieldSpecified As Boolean
        
        Private dataVigenciaInicioField As Date
        
        Private dataVigenciaInicioFieldSpecified As Boolean
        
        Private datajAtualizacaoField As Integer
        
        Private datajAtualizacaoFieldSpecified As Boolean
        
        Private datajVigenciaFimField As Integer
        
        Private datajVigenciaFimFieldSpecified As Boolean
        
        Private datajVigenciaInicioField As Integer
        
        Private datajVigenciaInicioFieldSpecified As Boolean
        
        Private descricaoStatusCartaoField As String
        
        ''' <summary>
        ''' Text description stored separately from unidadeGenericaField.
        ''' </summary>
        Private descricaoUnidadePostagemGenericaField As String
        
        Private horajAtualizacaoField As Integer
        
        Private horajAtualizacaoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as a String, so leading zeros and formatting are kept.
        ''' </summary>
        Private numeroField As String
        
        ''' <summary>
        ''' Services on this card, each one an unwrapped servicos element.
        ''' </summary>
        Private servicosField() As servicoERP
        
        ''' <summary>
        ''' Separate from statusCodigoField and descricaoStatusCartaoField; none is derived from the
        ''' others.
        ''' </summary>
        Private statusCartaoPostagemField As String
        
        Private statusCodigoField As String
        
        Private unidadeGenericaField As String
        
        ''' <summary>
        ''' Posting units for this card, one unidadesPostagem element per item.
        ''' </summary>
        Private unidadesPostagemField() As unidadePostagemERP
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAdministrativo() As String
            Get
                Return Me.codigoAdministrativoField
            End Get
            Set
                Me.codigoAdministrativoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing items in this array become nil elements because IsNullable is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("contratos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property contratos() As contratoERP()
            Get
                Return Me.contratosField
            End Get
            Set
                Me.contratosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while dataAtualizacaoSpecified is True.
        ''' </summary>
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
        ''' Written only while dataVigenciaFimSpecified is True; it is not compared with
        ''' dataVigenciaInicio.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaFim() As Date
            Get
                Return Me.dataVigenciaFimField
            End Get
            Set
                Me.dataVigenciaFimField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataVigenciaFimSpecified() As Boolean
            Get
                Return Me.dataVigenciaFimFieldSpecified
            End Get
            Set
                Me.dataVigenciaFimFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while dataVigenciaInicioSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dataVigenciaInicio() As Date
            Get
                Return Me.dataVigenciaInicioField
            End Get
            Set
                Me.dataVigenciaInicioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataVigenciaInicioSpecified() As Boolean
            Get
                Return Me.dataVigenciaInicioFieldSpecified
            End Get
            Set
                Me.dataVigenciaInicioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer update date with its own flag, independent of the Date form.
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
        
        ''' <summary>
        ''' Integer end date, written under datajVigenciaFimSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajVigenciaFim() As Integer
            Get
                Return Me.datajVigenciaFimField
            End Get
            Set
                Me.datajVigenciaFimField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajVigenciaFimSpecified() As Boolean
            Get
                Return Me.datajVigenciaFimFieldSpecified
            End Get
            Set
                Me.datajVigenciaFimFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer start date, written under datajVigenciaInicioSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datajVigenciaInicio() As Integer
            Get
                Return Me.datajVigenciaInicioField
            End Get
            Set
                Me.datajVigenciaInicioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property datajVigenciaInicioSpecified() As Boolean
            Get
                Return Me.datajVigenciaInicioFieldSpecified
            End Get
            Set
                Me.datajVigenciaInicioFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoStatusCartao() As String
            Get
                Return Me.descricaoStatusCartaoField
            End Get
            Set
                Me.descricaoStatusCartaoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descricaoUnidadePostagemGenerica() As String
            Get
                Return Me.descricaoUnidadePostagemGenericaField
            End Get
            Set
                Me.descricaoUnidadePostagemGenericaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, like contratoERP.horajAtualizacao and unlike clienteERP's Long.
        ''' </summary>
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
        ''' Written whenever not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each service is its own servicos element with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("servicos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property servicos() As servicoERP()
            Get
                Return Me.servicosField
            End Get
            Set
                Me.servicosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text status, emitted whenever not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property statusCartaoPostagem() As String
            Get
                Return Me.statusCartaoPostagemField
            End Get
            Set
                Me.statusCartaoPostagemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property statusCodigo() As String
            Get
                Return Me.statusCodigoField
            End Get
            Set
                Me.statusCodigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadeGenerica() As String
            Get
                Return Me.unidadeGenericaField
            End Get
            Set
                Me.unidadeGenericaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each posting unit is written as its own unidadesPostagem element; Nothing items become
        ''' nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("unidadesPostagem", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property unidadesPostagem() As unidadePostagemERP()
            Get
                Return Me.unidadesPostagemField
            End Get
            Set
                ' Stores the caller's array reference itself, so later changes to that array show
                ' through this card.
                Me.unidadesPostagemField = value
            End Set
        End Property
    End Class
    
End Namespace
