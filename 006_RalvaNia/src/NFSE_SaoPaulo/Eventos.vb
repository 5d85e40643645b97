' Handler types for the ...Completed events of the SOAP client in this folder, in the
' shape the client's Async methods raise them: (sender, e) with e carrying the reply.

Namespace NFSE_SaoPaulo

    Public Delegate Sub EnvioRPSCompletedEventHandler(ByVal sender As Object, ByVal e As EnvioRPSCompletedEventArgs)

    Public Delegate Sub EnvioLoteRPSCompletedEventHandler(ByVal sender As Object, ByVal e As EnvioLoteRPSCompletedEventArgs)

    Public Delegate Sub TesteEnvioLoteRPSCompletedEventHandler(ByVal sender As Object, ByVal e As TesteEnvioLoteRPSCompletedEventArgs)

    Public Delegate Sub CancelamentoNFeCompletedEventHandler(ByVal sender As Object, ByVal e As CancelamentoNFeCompletedEventArgs)

    Public Delegate Sub ConsultaNFeCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaNFeCompletedEventArgs)

    Public Delegate Sub ConsultaNFeRecebidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaNFeRecebidasCompletedEventArgs)

    Public Delegate Sub ConsultaNFeEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaNFeEmitidasCompletedEventArgs)

    Public Delegate Sub ConsultaLoteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLoteCompletedEventArgs)

    Public Delegate Sub ConsultaInformacoesLoteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaInformacoesLoteCompletedEventArgs)

    Public Delegate Sub ConsultaCNPJCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaCNPJCompletedEventArgs)

End Namespace
