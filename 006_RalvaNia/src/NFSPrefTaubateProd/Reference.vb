' Defines the XML data shapes for a declaration of services taken and for a month/year movement
' period, all in the "NFe" XML namespace, plus the completion arguments returned by two
' asynchronous web service calls. A DeclaracaoTomados holds a version string, an array of
' DeclaracaoTomadosNota entries and a totalization record, and each note nests its own
' sub-objects. The event-argument classes keep the raw result array of a finished call and hand
' back its first element, typed, through Result. Option Strict Off permits late binding and
' implicit narrowing conversions, while Option Explicit On still requires every variable to be
' declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSPrefTaubateProd
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota", [Namespace]:="NFe"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773")>  _
    Partial Public Class DeclaracaoTomadosNota
        
        ''' <summary>
        ''' As a Long value type this is always serialized, so a note whose identifier is never set
        ''' is written with the value 0 rather than being left out.
        ''' </summary>
        Private identificadorNotaField As Long
        
        ''' <summary>
        ''' A string stays Nothing until it is assigned, and XmlSerializer omits a null string
        ''' element on output.
        ''' </summary>
        Private operacaoNotaField As String
        
        ''' <summary>
        ''' Each nested object starts as Nothing and is serialized only when assigned, so callers
        ''' must build the sub-objects before writing the note.
        ''' </summary>
        Private dadosNotaField As DeclaracaoTomadosNotaDadosNota
        
        Private dadosPrestadorField As DeclaracaoTomadosNotaDadosPrestador
        
        Private localPrestacaoServicoField As DeclaracaoTomadosNotaLocalPrestacaoServico
        
        Private servicoField As DeclaracaoTomadosNotaServico
        
        '''<remarks/>
        Public Property IdentificadorNota() As Long
            Get
                Return Me.identificadorNotaField
            End Get
            Set
                Me.identificadorNotaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OperacaoNota() As String
            Get
                Return Me.operacaoNotaField
            End Get
            Set
                Me.operacaoNotaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DadosNota() As DeclaracaoTomadosNotaDadosNota
            Get
                Return Me.dadosNotaField
            End Get
            Set
                Me.dadosNotaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DadosPrestador() As DeclaracaoTomadosNotaDadosPrestador
            Get
                Return Me.dadosPrestadorField
            End Get
            Set
                Me.dadosPrestadorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocalPrestacaoServico() As DeclaracaoTomadosNotaLocalPrestacaoServico
            Get
                Return Me.localPrestacaoServicoField
            End Get
            Set
                Me.localPrestacaoServicoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Servico() As DeclaracaoTomadosNotaServico
            Get
                Return Me.servicoField
            End Get
            Set
                Me.servicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="NFe"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773")>  _
    Partial Public Class DeclaracaoTomados
        
        ''' <summary>
        ''' The version text is stored and written exactly as given; nothing here checks its format.
        ''' </summary>
        Private versaoField As String
        
        ''' <summary>
        ''' Stays Nothing until assigned, and the array is replaced as a whole by the setter rather
        ''' than copied.
        ''' </summary>
        Private notasFiscaisField() As DeclaracaoTomadosNota
        
        Private registroTotalizacaoField As DeclaracaoTomadosRegistroTotalizacao
        
        '''<remarks/>
        Public Property Versao() As String
            Get
                Return Me.versaoField
            End Get
            Set
                Me.versaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array element is written as a child &lt;Nota&gt; element inside
        ''' &lt;NotasFiscais&gt;. Because IsNullable is false, null entries are not written as nil
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Nota", IsNullable:=false)>  _
        Public Property NotasFiscais() As DeclaracaoTomadosNota()
            Get
                Return Me.notasFiscaisField
            End Get
            Set
                Me.notasFiscaisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroTotalizacao() As DeclaracaoTomadosRegistroTotalizacao
            Get
                Return Me.registroTotalizacaoField
            End Get
            Set
                Me.registroTotalizacaoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_dectomados.Movimento", [Namespace]:="NFe"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class in_dectomadosMovimento
        
        ''' <summary>
        ''' Short limits the year to -32768..32767, and the serializer maps it to xs:short.
        ''' </summary>
        Private anoField As Short
        
        ''' <summary>
        ''' SByte holds -128..127, so a month value such as 12 fits, but nothing here rejects values
        ''' outside 1..12.
        ''' </summary>
        Private mesField As SByte
        
        '''<remarks/>
        Public Property Ano() As Short
            Get
                Return Me.anoField
            End Get
            Set
                Me.anoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Mes() As SByte
            Get
                Return Me.mesField
            End Get
            Set
                Me.mesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Partial Public Class SERVICOSTOMADOSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The object array received from the completed call, whose first element carries the typed
        ''' response.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, so only the client that finishes the call
        ''' creates these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the error, the cancellation flag and the caller's state, and
            ' RaiseExceptionIfNecessary later reads them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As out_decltomados
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping the
                ' stored error if the call failed, or an InvalidOperationException if it was
                ' cancelled.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is used; CType of a Nothing element yields Nothing
                ' instead of throwing.
                Return CType(Me.results(0),out_decltomados)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MOVIMENTO_DECLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result array of the movement call; the class mirrors
        ''' SERVICOSTOMADOSCompletedEventArgs apart from its result type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As out_movimentodecl
            Get
                ' A failed or cancelled call makes reading Result throw here, so handlers should
                ' check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' The first result element is cast to out_movimentodecl; an element of another
                ' type would make this cast throw.
                Return CType(Me.results(0),out_movimentodecl)
            End Get
        End Property
    End Class
End Namespace
