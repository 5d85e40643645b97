' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NFPNF1

    Public Delegate Sub EnviarCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarCompletedEventArgs)

    Public Delegate Sub ConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCompletedEventArgs)

End Namespace
