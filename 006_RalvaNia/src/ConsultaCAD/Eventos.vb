' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace ConsultaCAD

    Public Delegate Sub ConsultarCADSefazCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultarCADSefazCompletedEventArgs)

End Namespace
