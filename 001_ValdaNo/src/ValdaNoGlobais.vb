''' <summary>
''' Values the service shares between its start (ValdaNoStart) and the threads that serve the
''' requests (ValdaNoMotor). The connection string of the central base and the PVA folders are the
''' library's session values (TORROREXFuncoes.Diversos), imported by the project.
''' </summary>
Module ValdaNoGlobais

    ''' <summary>Identifier of this application server in ValdaNoMonitor (IDServidorAPP of VALDANO.INI).</summary>
    Public IDServidorAPP As String = ""

    ''' <summary>Failed passes of the request loop in a row; the 11th stops the service.</summary>
    Public LoopSemFim As Integer = 0

    ''' <summary>Threads still free for requests (QtdeEstoqueTreadsNoPool of VALDANO.INI): a request
    ''' thread takes one when it starts and gives it back when it ends.</summary>
    Public QtdeEstoqueTreadsNoPool As Integer = 3

End Module
