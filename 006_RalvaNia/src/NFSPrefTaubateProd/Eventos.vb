' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NFSPrefTaubateProd

    Public Delegate Sub SERVICOSTOMADOSCompletedEventHandler(ByVal sender As Object, ByVal e As SERVICOSTOMADOSCompletedEventArgs)

    Public Delegate Sub MOVIMENTO_DECLCompletedEventHandler(ByVal sender As Object, ByVal e As MOVIMENTO_DECLCompletedEventArgs)

End Namespace
