''' <summary>
''' What the opener gives the book-versus-assessment check (inbox, connections, user, period flag)
''' and the second connection and readers its adjustment of the selected notes uses.
''' </summary>
Partial Public Class TORROREXConferenciaLivroApuracao

    Public TSPED As String = ""
    Public CaixaEntrada As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public UsuarioLogin As String = ""
    Public MySettingsEstaServidorHistorico As String = ""

    ''' <summary>"0" for entries, "1" for exits: the operation of the notes being checked.</summary>
    Private IND_OPER As String = ""

    Private _DB2 As OleDb.OleDbConnection
    ''' <summary>The second connection, created when first used (OLE DB is reached only by the jobs).</summary>
    Private ReadOnly Property DB2 As OleDb.OleDbConnection
        Get
            If _DB2 Is Nothing Then _DB2 = New OleDb.OleDbConnection
            Return _DB2
        End Get
    End Property
    Private cmd2 As New OleDb.OleDbCommand
    Private RS As OleDb.OleDbDataReader
    Private RS2 As OleDb.OleDbDataReader

End Class
