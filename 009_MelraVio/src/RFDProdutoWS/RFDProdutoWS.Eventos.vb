' Handler types and event arguments of the ...Completed events that the client RFDProdutoWS.vb
' raises from its Async methods, in the generated shape: Result is the Boolean reply and each
' ByRef output of the operation follows it in Results, in declaration order.

Namespace RFDProdutoWS

    Public Delegate Sub ConsultarProdutoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarProdutoCompletedEventArgs)

    Public Delegate Sub IncluirProdutoCompletedEventHandler(ByVal sender As Object, ByVal e As IncluirProdutoCompletedEventArgs)

    Public Delegate Sub IncluirEANRelacionadosProdutoCompletedEventHandler(ByVal sender As Object, ByVal e As IncluirEANRelacionadosProdutoCompletedEventArgs)

    Public Delegate Sub IncluirProdutoLoteCompletedEventHandler(ByVal sender As Object, ByVal e As IncluirProdutoLoteCompletedEventArgs)

    Public Delegate Sub IncluirProdutoImpostoFederalCompletedEventHandler(ByVal sender As Object, ByVal e As IncluirProdutoImpostoFederalCompletedEventArgs)

    Public Delegate Sub IncluirProdutoImpostoSefazCompletedEventHandler(ByVal sender As Object, ByVal e As IncluirProdutoImpostoSefazCompletedEventArgs)

    Public Delegate Sub ListarProdutoEmRevisaoCompletedEventHandler(ByVal sender As Object, ByVal e As ListarProdutoEmRevisaoCompletedEventArgs)

    Public Delegate Sub AssumirNCMProprioCompletedEventHandler(ByVal sender As Object, ByVal e As AssumirNCMProprioCompletedEventArgs)

    Public Class ConsultarProdutoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property QtdeDePaginas() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

        Public ReadOnly Property RespostaDadosDoProdutoFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3), String)
            End Get
        End Property

        Public ReadOnly Property RespostaListaProdutosAlteradosFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4), String)
            End Get
        End Property

    End Class

    Public Class IncluirProdutoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property RespostaDadosDoProdutoFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

        Public ReadOnly Property RespostaMultiplosRefProdutoFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3), String)
            End Get
        End Property

    End Class

    Public Class IncluirEANRelacionadosProdutoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

    End Class

    Public Class IncluirProdutoLoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property ColecaoAlertas() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

    End Class

    Public Class IncluirProdutoImpostoFederalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property RespostaDadosFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

    End Class

    Public Class IncluirProdutoImpostoSefazCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property RespostaDadosFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

    End Class

    Public Class ListarProdutoEmRevisaoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

        Public ReadOnly Property RespostaListaProdutosFormatoXML() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2), String)
            End Get
        End Property

    End Class

    Public Class AssumirNCMProprioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

        Public ReadOnly Property MensagemErro() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1), String)
            End Get
        End Property

    End Class

End Namespace
