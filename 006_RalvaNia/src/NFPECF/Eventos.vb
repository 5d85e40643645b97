' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NFPECF

    Public Delegate Sub EnviarCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarCompletedEventArgs)

    Public Delegate Sub RetificarCompletedEventHandler(ByVal sender As Object, ByVal e As RetificarCompletedEventArgs)

    Public Delegate Sub ConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCompletedEventArgs)

End Namespace
