' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace ConsultarNFE

    Public Delegate Sub ConsultarNFECompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNFECompletedEventArgs)

    Public Delegate Sub ConsultarNFCCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarNFCCompletedEventArgs)

End Namespace
