' Declares XML-serializable data classes in the NFSPrefTaubateHomol namespace for a tomados
' declaration, plus the completion-argument classes for the two asynchronous calls of the ws_dcl
' client. A DeclaracaoTomados holds a version string, an array of DeclaracaoTomadosNota and a
' totalization record. Each Nota holds its own DadosNota, DadosPrestador, LocalPrestacaoServico
' and Servico parts. XmlSerializer walks this tree from the root and writes each object as a
' nested element in the "NFe" namespace. The completion-argument classes keep the raw results
' array from the SOAP runtime and unwrap it only when Result is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NFSPrefTaubateHomol
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="in_dectomados.Movimento", Namespace:="NFe")>  _
    Partial Public Class in_dectomadosMovimento
        
        ''' <summary>
        ''' Short and SByte are value types with no matching Specified member, so XmlSerializer
        ''' always writes Ano and Mes. An instance that was never filled sends 0 for both instead of
        ''' leaving the elements out.
        ''' </summary>
        Private anoField As Short
        
        ''' <summary>
        ''' SByte holds -128 to 127 and nothing here narrows it further. XmlConvert writes it
        ''' without padding, so Mes = 3 goes out as "3", not "03".
        ''' </summary>
        Private mesField As SByte
        
        Public Property Ano() As Short
            Get
                Return Me.anoField
            End Get
            Set
                Me.anoField = value
            End Set
        End Property
        
        Public Property Mes() As SByte
            Get
                Return Me.mesField
            End Get
            Set
                Me.mesField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNota
        
        ''' <summary>
        ''' This is the Long key of the note. out_decltomadosMensagemErro in the response carries a
        ''' field with the same name and type.
        ''' </summary>
        Private identificadorNotaField As Long
        
        ''' <summary>
        ''' A Nothing string is left out of the XML, while the Long above is always written, as 0
        ''' when unset.
        ''' </summary>
        Private operacaoNotaField As String
        
        ''' <summary>
        ''' Child objects left as Nothing are skipped by the serializer, so a Nota can be sent with
        ''' only some of its parts filled.
        ''' </summary>
        Private dadosNotaField As DeclaracaoTomadosNotaDadosNota
        
        Private dadosPrestadorField As DeclaracaoTomadosNotaDadosPrestador
        
        Private localPrestacaoServicoField As DeclaracaoTomadosNotaLocalPrestacaoServico
        
        Private servicoField As DeclaracaoTomadosNotaServico
        
        Public Property IdentificadorNota() As Long
            Get
                Return Me.identificadorNotaField
            End Get
            Set
                Me.identificadorNotaField = value
            End Set
        End Property
        
        Public Property OperacaoNota() As String
            Get
                Return Me.operacaoNotaField
            End Get
            Set
                Me.operacaoNotaField = value
            End Set
        End Property
        
        Public Property DadosNota() As DeclaracaoTomadosNotaDadosNota
            Get
                Return Me.dadosNotaField
            End Get
            Set
                Me.dadosNotaField = value
            End Set
        End Property
        
        Public Property DadosPrestador() As DeclaracaoTomadosNotaDadosPrestador
            Get
                Return Me.dadosPrestadorField
            End Get
            Set
                Me.dadosPrestadorField = value
            End Set
        End Property
        
        Public Property LocalPrestacaoServico() As DeclaracaoTomadosNotaLocalPrestacaoServico
            Get
                Return Me.localPrestacaoServicoField
            End Get
            Set
                Me.localPrestacaoServicoField = value
            End Set
        End Property
        
        Public Property Servico() As DeclaracaoTomadosNotaServico
            Get
                Return Me.servicoField
            End Get
            Set
                Me.servicoField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeclaracaoTomados.Nota.DadosNota", Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomadosNotaDadosNota
        
        ''' <summary>
        ''' Dates are plain strings and are written verbatim. Whatever date format the service
        ''' expects must be produced by the caller before assignment.
        ''' </summary>
        Private dataEmissaoField As String
        
        Private dataPrestacaoServicoField As String
        
        Private tipoNFField As String
        
        Private serieField As String
        
        ''' <summary>
        ''' Numero and RpsNumero are Integer, so they are always serialized, as 0 when never set.
        ''' </summary>
        Private numeroField As Integer
        
        Private situacaoField As SByte
        
        Private rpsSerieField As String
        
        Private rpsNumeroField As Integer
        
        Public Property DataEmissao() As String
            Get
                Return Me.dataEmissaoField
            End Get
            Set
                Me.dataEmissaoField = value
            End Set
        End Property
        
        Public Property DataPrestacaoServico() As String
            Get
                Return Me.dataPrestacaoServicoField
            End Get
            Set
                Me.dataPrestacaoServicoField = value
            End Set
        End Property
        
        Public Property TipoNF() As String
            Get
                Return Me.tipoNFField
            End Get
            Set
                Me.tipoNFField = value
            End Set
        End Property
        
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        Public Property Numero() As Integer
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        Public Property Situacao() As SByte
            Get
                Return Me.situacaoField
            End Get
            Set
                Me.situacaoField = value
            End Set
        End Property
        
        Public Property RpsSerie() As String
            Get
                Return Me.rpsSerieField
            End Get
            Set
                Me.rpsSerieField = value
            End Set
        End Property
        
        Public Property RpsNumero() As Integer
            Get
                Return Me.rpsNumeroField
            End Get
            Set
                Me.rpsNumeroField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8773"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="NFe")>  _
    Partial Public Class DeclaracaoTomados
        
        Private versaoField As String
        
        ''' <summary>
        ''' This is written as a NotasFiscais wrapper element with one Nota child per array entry,
        ''' in array order. A Nothing array drops the wrapper entirely; an empty array writes an
        ''' empty NotasFiscais element.
        ''' </summary>
        Private notasFiscaisField() As DeclaracaoTomadosNota
        
        Private registroTotalizacaoField As DeclaracaoTomadosRegistroTotalizacao
        
        Public Property Versao() As String
            Get
                Return Me.versaoField
            End Get
            Set
                Me.versaoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable false means no xsi:nil element is written for a Nothing entry in the array.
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
        
        Public Property RegistroTotalizacao() As DeclaracaoTomadosRegistroTotalizacao
            Get
                Return Me.registroTotalizacaoField
            End Get
            Set
                Me.registroTotalizacaoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SERVICOSTOMADOSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array handed over by the SOAP runtime; index 0 is the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, where the client's completion handler
        ''' builds it. The exception and the cancelled flag go to the base class, which Result
        ''' checks before unwrapping.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As out_decltomados
            Get
                ' Throws when the call failed or was cancelled, so the cast below never runs on a
                ' missing result. A failure arrives wrapped, with the original exception as its
                ' inner exception.
                Me.RaiseExceptionIfNecessary
                ' A results(0) of any other type would raise InvalidCastException here.
                Return CType(Me.results(0),out_decltomados)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MOVIMENTO_DECLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the SERVICOSTOMADOS arguments; index 0 holds the MOVIMENTO_DECL return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result rethrows a failure or cancellation before any cast is attempted.
        ''' </summary>
        Public ReadOnly Property Result() As out_movimentodecl
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),out_movimentodecl)
            End Get
        End Property
    End Class
    
End Namespace
