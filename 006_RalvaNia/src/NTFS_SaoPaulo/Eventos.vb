' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NTFS_SaoPaulo

    Public Delegate Sub EnvioNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As EnvioNFTSCompletedEventArgs)

    Public Delegate Sub EnvioLoteNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As EnvioLoteNFTSCompletedEventArgs)

    Public Delegate Sub TesteEnvioLoteNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As TesteEnvioLoteNFTSCompletedEventArgs)

    Public Delegate Sub ConsultaInformacoesLoteNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaInformacoesLoteNFTSCompletedEventArgs)

    Public Delegate Sub CancelaNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaNFTSCompletedEventArgs)

    Public Delegate Sub ConsultaNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaNFTSCompletedEventArgs)

    Public Delegate Sub ConsultaLoteNFTSCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLoteNFTSCompletedEventArgs)

    Public Delegate Sub ConsultaAutEmissaoNFSECompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaAutEmissaoNFSECompletedEventArgs)

    Public Class CancelaNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    Public Class ConsultaNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    Public Class ConsultaLoteNFTSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    Public Class ConsultaAutEmissaoNFSECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

End Namespace
