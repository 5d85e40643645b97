''' <summary>
''' EFD-REINF R-4099 (fechamento/reabertura dos eventos da série R-4000), kept in table
''' R4099REINF.
''' </summary>
Public Class R4099Funcoes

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

    ''' <summary>0 = fechamento, 1 = reabertura.</summary>
    Public fechRet As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R4099REINF"

    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If perApur.Trim = "" Then Erros.Add("Período de apuração não informado.")
        If ReinfComum.SoDigitos(nrInsc) = "" Then Erros.Add("Número de inscrição não informado.")
        If nmResp.Trim = "" Then Erros.Add("Nome do responsável não informado.")
        If Not ReinfComum.CPFValido(cpfResp) Then Erros.Add("CPF do responsável inválido.")
        If fechRet <> "0" AndAlso fechRet <> "1" Then Erros.Add("Indicativo de fechamento/reabertura deve ser 0 ou 1.")
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>Builds the evtFech event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR4099XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evt4099FechamentoDirf")
        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtFech", ID,
            ReinfComum.IdeEventoPeriodico(ns, "", "", perApur, "", "", "", False),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            New XElement(ns + "ideRespInf",
                         ReinfComum.Obr(ns + "nmResp", nmResp),
                         ReinfComum.Obr(ns + "cpfResp", ReinfComum.SoDigitos(cpfResp)),
                         ReinfComum.Opc(ns + "telefone", ReinfComum.SoDigitos(telefone)),
                         ReinfComum.Opc(ns + "email", email)),
            New XElement(ns + "infoFech", ReinfComum.Obr(ns + "fechRet", fechRet)))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R4099", ID)
    End Sub

    Public Sub SalvaR4099()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"perApur", perApur},
            {"tpInsc", tpInsc}, {"nrInsc", nrInsc},
            {"nmResp", nmResp}, {"cpfResp", cpfResp}, {"telefone", telefone}, {"email", email},
            {"fechRet", fechRet},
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
