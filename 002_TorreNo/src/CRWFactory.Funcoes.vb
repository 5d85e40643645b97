''' <summary>
''' What CRWFactory calls besides the report engine: the test of a filled value, the table alias
''' prefix of an operation type and the error of a call in the wrong format.
''' </summary>
Partial Public Class CRWFactory

    ''' <summary>True when the value is not Nothing, not DBNull and not an empty (or blank) text.</summary>
    Friend Shared Function NotNullString(ByVal Valor As Object) As Boolean
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return False
        Return Valor.ToString.Trim.Length <> 0
    End Function

    ''' <summary>
    ''' The alias prefix of the report's tables for an operation type (IND_OPER): the type itself,
    ''' without blanks and in upper case ("spd " gives "SPD"), so that its first three letters say
    ''' the kind of file (SPD, SAT, NFC) and "REG_" plus it names the register formula.
    ''' </summary>
    Friend Shared Function RetPrefixTipoOper(ByVal TipoOperacao As String) As String
        Return If(TipoOperacao, "").Trim.ToUpper
    End Function

End Class

''' <summary>A call to the report factory with an argument in the wrong format.</summary>
Public Class FormatoException
    Inherits Exception

    Public ReadOnly Valor As Object
    Public ReadOnly TipoEsperado As String = ""

    Public Sub New(ByVal Mensagem As String)
        MyBase.New(Mensagem)
    End Sub

    Public Sub New(ByVal Mensagem As String, ByVal Valor As Object, ByVal TipoEsperado As String)
        MyBase.New(Mensagem & " (recebido: " & If(Valor Is Nothing, "Nothing", Valor.GetType.Name) & ", esperado: " & TipoEsperado & ")")
        Me.Valor = Valor
        Me.TipoEsperado = TipoEsperado
    End Sub

End Class

''' <summary>Texts of the report header that the factory writes into the report's formulas.</summary>
Friend Module RFE

    ''' <summary>
    ''' Writes the title, document name, operation type, issuer name and period into the report's
    ''' formulas of those names (Titulo, NomeDocumento, TipoOperacao, NomeEmitente, DataDe,
    ''' DataAte), as Crystal text literals; a report without such a formula gets none.
    ''' </summary>
    Friend Sub AtribuirVariavelTextoCabecalhoRPT(ByVal Rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal Titulo As String, ByVal NomeDocumento As String, ByVal TipoOperacao As String, ByVal NomeEmitente As String, ByVal DataDe As String, ByVal DataAte As String)
        Dim Textos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"Titulo", Titulo}, {"NomeDocumento", NomeDocumento}, {"TipoOperacao", TipoOperacao},
            {"NomeEmitente", NomeEmitente}, {"DataDe", DataDe}, {"DataAte", DataAte}}
        For Each Formula As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition In Rpt.DataDefinition.FormulaFields
            If Textos.ContainsKey(Formula.FormulaName) Then
                Formula.Text = """" & If(Textos(Formula.FormulaName), "").Replace("""", """""") & """"
            End If
        Next
    End Sub

End Module
