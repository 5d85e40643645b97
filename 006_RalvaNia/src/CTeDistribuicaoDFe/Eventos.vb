' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace CTeDistribuicaoDFe

    Public Delegate Sub cteDistDFeInteresseCompletedEventHandler(ByVal sender As Object, ByVal e As cteDistDFeInteresseCompletedEventArgs)

End Namespace
