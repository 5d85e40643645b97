''' <summary>
''' The participants (table Participante of the centralizer's base: CnpjCpf, RazaoSocial, IE, UF,
''' Suframa, CodigoCidade, CodigoPais, ...), looked up by the SPED and REINF screens.
''' </summary>
Public Class Participante

    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String
    Private ReadOnly ConnectionStringSPED As String

    ''' <summary>Filled by PesquisaDadosParticipante.</summary>
    Public RazaoSocial As String = ""
    Public IE As String = ""
    Public UF As String = ""
    Public Suframa As String = ""
    Public CodigoCidade As String = ""
    Public CodigoPais As String = ""

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, ByVal ConnectionStringSPED As String)
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Me.ConnectionStringSPED = ConnectionStringSPED
    End Sub

    ''' <summary>The name of the participant of that code (CNPJ/CPF), "" when there is none.</summary>
    Public Function SelectItem(ByVal CnpjCpf As String) As String
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR,
            "SELECT RazaoSocial FROM Participante WITH (NOLOCK) WHERE CnpjCpf = ?", If(CnpjCpf, "").Trim)
        If Dados.Rows.Count = 0 OrElse IsDBNull(Dados.Rows(0)("RazaoSocial")) Then Return ""
        Return Dados.Rows(0)("RazaoSocial").ToString.Trim
    End Function

    ''' <summary>Loads the fields of the participant of that code; they stay empty when there is none.</summary>
    Public Sub PesquisaDadosParticipante(ByVal CnpjCpf As String)
        RazaoSocial = "" : IE = "" : UF = "" : Suframa = "" : CodigoCidade = "" : CodigoPais = ""
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR,
            "SELECT RazaoSocial, IE, UF, Suframa, CodigoCidade, CodigoPais FROM Participante WITH (NOLOCK) WHERE CnpjCpf = ?", If(CnpjCpf, "").Trim)
        If Dados.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Dados.Rows(0)
        RazaoSocial = Linha("RazaoSocial").ToString.Trim
        IE = Linha("IE").ToString.Trim
        UF = Linha("UF").ToString.Trim
        Suframa = Linha("Suframa").ToString.Trim
        CodigoCidade = Linha("CodigoCidade").ToString.Trim
        CodigoPais = Linha("CodigoPais").ToString.Trim
    End Sub

    ''' <summary>
    ''' True when the CPF is registered as a rural producer (a participant with a state
    ''' registration), the only individuals that keep an IE.
    ''' </summary>
    Public Function SelectParticipanteProdutorRural(ByVal CPF As String) As Boolean
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR,
            "SELECT IE FROM Participante WITH (NOLOCK) WHERE CnpjCpf = ? AND ISNULL(IE, '') <> '' AND IE <> 'ISENTO'", If(CPF, "").Trim)
        Return Dados.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Saves the participant through the server's procedure PrTORROREXSalvarParticipante, which
    ''' takes the fields in the order the screens give them (origin, operation, CNPJ/CPF, name,
    ''' address, ..., flags).
    ''' </summary>
    Public Sub SalvarParticipante(ByVal ParamArray Campos() As Object)
        Dim SQL As String = "exec PrTORROREXSalvarParticipante " & String.Join(", ", Campos.Select(Function(c) "?"))
        AcessoBanco.Executar(ConnectionStringCENTRALIZADOR, SQL, Campos.Select(Function(c) If(c, CObj(""))).ToArray)
    End Sub

End Class
