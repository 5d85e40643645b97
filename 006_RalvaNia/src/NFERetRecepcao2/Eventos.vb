' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NFERetRecepcao2

    Public Delegate Sub nfeRetRecepcao2CompletedEventHandler(ByVal sender As Object, ByVal e As nfeRetRecepcao2CompletedEventArgs)

End Namespace
