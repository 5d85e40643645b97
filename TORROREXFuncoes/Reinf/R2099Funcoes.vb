''' <summary>
''' EFD-REINF R-2099 (fechamento dos eventos da série R-2000), kept in table R2099REINF.
''' </summary>
Public Class R2099Funcoes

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

    Public nmResp As String = ""
    Public cpfResp As String = ""
    Public telefone As String = ""
    Public email As String = ""

    ''' <summary>S/N: whether the period holds events of each kind.</summary>
    Public evtServTm As String = ""
    Public evtServPr As String = ""
    Public evtAssDespRec As String = ""
    Public evtAssDespRep As String = ""
    Public evtComProd As String = ""
    Public evtCPRB As String = ""
    Public evtAquis As String = ""
    Public evtPgtos As String = ""
    ''' <summary>"yyyy-MM" of the first period without movement, or "".</summary>
    Public compSemMovto As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R2099REINF"

    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If perApur.Trim = "" Then Erros.Add("Período de apuração não informado.")
        If ReinfComum.SoDigitos(nrInsc) = "" Then Erros.Add("Número de inscrição não informado.")
        If nmResp.Trim = "" Then Erros.Add("Nome do responsável não informado.")
        If Not ReinfComum.CPFValido(cpfResp) Then Erros.Add("CPF do responsável inválido.")
        For Each Indicador As String In {evtServTm, evtServPr, evtAssDespRec, evtAssDespRep, evtComProd, evtCPRB, evtAquis}
            If Indicador <> "S" AndAlso Indicador <> "N" Then
                Erros.Add("Os indicadores dos eventos devem ser S ou N.")
                Exit For
            End If
        Next
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>Builds the evtFechaEvPer event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR2099XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evtFechamento")
        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtFechaEvPer", ID,
            ReinfComum.IdeEventoPeriodico(ns, "", "", perApur, "", "", "", False),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            New XElement(ns + "ideRespInf",
                         ReinfComum.Obr(ns + "nmResp", nmResp),
                         ReinfComum.Obr(ns + "cpfResp", ReinfComum.SoDigitos(cpfResp)),
                         ReinfComum.Opc(ns + "telefone", ReinfComum.SoDigitos(telefone)),
                         ReinfComum.Opc(ns + "email", email)),
            New XElement(ns + "infoFech",
                         ReinfComum.Obr(ns + "evtServTm", evtServTm),
                         ReinfComum.Obr(ns + "evtServPr", evtServPr),
                         ReinfComum.Obr(ns + "evtAssDespRec", evtAssDespRec),
                         ReinfComum.Obr(ns + "evtAssDespRep", evtAssDespRep),
                         ReinfComum.Obr(ns + "evtComProd", evtComProd),
                         ReinfComum.Obr(ns + "evtCPRB", evtCPRB),
                         ReinfComum.Obr(ns + "evtAquis", evtAquis)))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R2099", ID)
    End Sub

    Public Sub SalvaR2099()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"perApur", perApur},
            {"tpInsc", tpInsc}, {"nrInsc", nrInsc},
            {"nmResp", nmResp}, {"cpfResp", cpfResp}, {"telefone", telefone}, {"email", email},
            {"evtServTm", evtServTm}, {"evtServPr", evtServPr}, {"evtAssDespRec", evtAssDespRec},
            {"evtAssDespRep", evtAssDespRep}, {"evtComProd", evtComProd}, {"evtCPRB", evtCPRB},
            {"evtAquis", evtAquis}, {"evtPgtos", evtPgtos}, {"compSemMovto", compSemMovto},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>The person in charge: the contact of the last R-1000.</summary>
    Public Sub BuscaDadosContato()
        Dim Linha As DataRow = ReinfComum.ContatoR1000(ConnectionStringMYGASGER, CaixaEntrada)
        If Linha Is Nothing Then Exit Sub
        nmResp = ReinfComum.Campo(Linha, "nmCtt")
        cpfResp = ReinfComum.Campo(Linha, "cpfCtt")
        telefone = ReinfComum.Campo(Linha, "foneFixo")
        If telefone = "" Then telefone = ReinfComum.Campo(Linha, "foneCel")
        email = ReinfComum.Campo(Linha, "email")
    End Sub

End Class
