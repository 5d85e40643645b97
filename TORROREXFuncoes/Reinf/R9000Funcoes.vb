''' <summary>
''' EFD-REINF R-9000 (exclusão de evento enviado), kept in table R9000REINF.
''' </summary>
Public Class R9000Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""

    ''' <summary>"yyyy-MM".</summary>
    Public perApur As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""
    ''' <summary>The event to delete, as "R-2010".</summary>
    Public tpEvento As String = ""
    ''' <summary>The receipt of the event to delete.</summary>
    Public nrRecEvt As String = ""

    Public XMLEvt As String = ""

    Private Const Tabela As String = "R9000REINF"

    ''' <summary>Builds the evtExclusao event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR9000XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evtExclusao")
        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtExclusao", ID,
            ReinfComum.IdeEventoTabela(ns, "", "", ""),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            New XElement(ns + "infoExclusao",
                         ReinfComum.Obr(ns + "tpEvento", tpEvento),
                         ReinfComum.Obr(ns + "nrRecEvt", nrRecEvt),
                         ReinfComum.Obr(ns + "perApur", ReinfComum.PeriodoLayout(perApur))))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R9000", ID)
    End Sub

    Public Sub SalvaR9000()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"perApur", perApur},
            {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"tpEvento", tpEvento}, {"nrRecEvt", nrRecEvt},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Loads the event of this ID.</summary>
    Public Sub BuscaRegistroIDR9000()
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-9000 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        CaixaEntrada = ReinfComum.Campo(Linha, "CaixaEntrada")
        Ano = ReinfComum.Campo(Linha, "Ano")
        Mes = ReinfComum.Campo(Linha, "Mes")
        perApur = ReinfComum.Campo(Linha, "perApur")
        tpInsc = ReinfComum.Campo(Linha, "tpInsc")
        nrInsc = ReinfComum.Campo(Linha, "nrInsc")
        tpEvento = ReinfComum.Campo(Linha, "tpEvento")
        nrRecEvt = ReinfComum.Campo(Linha, "nrRecEvt")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")
        Usuario = ReinfComum.Campo(Linha, "Usuario")
    End Sub

    ''' <summary>The sequence (5 digits) that ends the next R-9000 ID: one more than the events kept.</summary>
    Public Function BuscaUltimoIDR9000() As String
        Dim Contagem As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT COUNT(*) AS Qtde FROM " & Tabela)
        Dim Qtde As Integer = CInt(Contagem.Rows(0)("Qtde"))
        Return ((Qtde Mod 99999) + 1).ToString("00000")
    End Function

End Class
