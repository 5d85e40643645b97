''' <summary>
''' The functions class under the name of the GarbeBex programs (ValdaNo's database creation,
''' TelriLor's login): the same functions as TORROREXMonitorFuncoes, plus the two they alone call.
''' </summary>
Public Class GarbeBexFuncoes
    Inherits TORROREXMonitorFuncoes

    ''' <summary>The CAT base (RFDCAT) of the given server, or of the installation's central server.</summary>
    Public Shared Function RetornaProviderDatabaseRFDCAT(ByVal Servidor As String, ByVal Usuario As String) As String
        Return RetornaProviderDatabaseCAT(Servidor, Usuario)
    End Function

    ''' <summary>
    ''' The password of the SQL login that creates the centralizers' databases: key
    ''' SenhaCreateDatabase of section VALDANO in the program's VALDANO.INI ("" when not set).
    ''' </summary>
    Public Shared Function BuscaSenhaCreateDatabase() As String
        Return INIRead(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VALDANO.INI"), "VALDANO", "SenhaCreateDatabase", "").Trim
    End Function

End Class
