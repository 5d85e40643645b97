''' <summary>
''' EFD-REINF R-1000 (informações do contribuinte): the screen sets the fields, ValidaConteudo
''' checks them, GeraR1000XML builds the event and SalvaR1000 keeps it in table R1000REINF.
''' </summary>
Public Class R1000Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""

    ''' <summary>I = inclusão, A = alteração, E = exclusão.</summary>
    Public IND As String = "I"
    ''' <summary>Validity as "MM/yyyy".</summary>
    Public PeriodoDe As String = ""
    Public PeriodoAte As String = ""
    Public PeriodoDeNovaValidade As String = ""
    Public PeriodoAteNovaValidade As String = ""

    Public classTrib As String = ""
    Public indEscrituracao As String = ""
    Public indDesoneracao As String = ""
    Public indAcordoIsenMulta As String = ""
    Public indSitPJ As String = ""

    Public nmCtt As String = ""
    Public cpfCtt As String = ""
    Public foneFixo As String = ""
    Public foneCel As String = ""
    Public email As String = ""

    Public ideEFR As String = ""
    Public cnpjEFR As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R1000REINF"

    ''' <summary>Checks the fields the event needs; the reasons go to MensagemErro.</summary>
    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If PeriodoDe.Trim = "" Then Erros.Add("Início da validade não informado.")
        If IND <> "E" Then
            If classTrib.Trim = "" Then Erros.Add("Classificação tributária não informada.")
            If indEscrituracao.Trim = "" Then Erros.Add("Indicativo de escrituração contábil não informado.")
            If indDesoneracao.Trim = "" Then Erros.Add("Indicativo de desoneração da folha não informado.")
            If indAcordoIsenMulta.Trim = "" Then Erros.Add("Indicativo de acordo de isenção de multa não informado.")
            If nmCtt.Trim = "" Then Erros.Add("Nome do contato não informado.")
            If Not ReinfComum.CPFValido(cpfCtt) Then Erros.Add("CPF do contato inválido.")
            If ReinfComum.SoDigitos(foneFixo) = "" AndAlso ReinfComum.SoDigitos(foneCel) = "" Then Erros.Add("Informe o telefone fixo ou o celular do contato.")
            If ideEFR.Trim = "N" AndAlso Not ReinfComum.CNPJValido(cnpjEFR) Then Erros.Add("CNPJ do ente federativo responsável inválido.")
        End If
        If IND = "A" AndAlso PeriodoDeNovaValidade.Trim = "" Then Erros.Add("Início da nova validade não informado.")
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>Builds the evtInfoContri event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR1000XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evtInfoContribuinte")

        Dim idePeriodo As New XElement(ns + "idePeriodo",
                                       ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(PeriodoDe)),
                                       ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(PeriodoAte)))

        Dim Operacao As XElement
        If IND = "E" Then
            Operacao = New XElement(ns + "exclusao", idePeriodo)
        Else
            Dim infoCadastro As New XElement(ns + "infoCadastro",
                                             ReinfComum.Obr(ns + "classTrib", classTrib),
                                             ReinfComum.Obr(ns + "indEscrituracao", indEscrituracao),
                                             ReinfComum.Obr(ns + "indDesoneracao", indDesoneracao),
                                             ReinfComum.Obr(ns + "indAcordoIsenMulta", indAcordoIsenMulta),
                                             ReinfComum.Opc(ns + "indSitPJ", indSitPJ),
                                             New XElement(ns + "contato",
                                                          ReinfComum.Obr(ns + "nmCtt", nmCtt),
                                                          ReinfComum.Obr(ns + "cpfCtt", ReinfComum.SoDigitos(cpfCtt)),
                                                          ReinfComum.Opc(ns + "foneFixo", ReinfComum.SoDigitos(foneFixo)),
                                                          ReinfComum.Opc(ns + "foneCel", ReinfComum.SoDigitos(foneCel)),
                                                          ReinfComum.Opc(ns + "email", email)))
            If ideEFR.Trim <> "" Then
                infoCadastro.Add(New XElement(ns + "infoEFR",
                                              ReinfComum.Obr(ns + "ideEFR", ideEFR),
                                              ReinfComum.Opc(ns + "cnpjEFR", ReinfComum.SoDigitos(cnpjEFR))))
            End If
            If IND = "A" Then
                Operacao = New XElement(ns + "alteracao", idePeriodo, infoCadastro,
                                        New XElement(ns + "novaValidade",
                                                     ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(PeriodoDeNovaValidade)),
                                                     ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(PeriodoAteNovaValidade))))
            Else
                Operacao = New XElement(ns + "inclusao", idePeriodo, infoCadastro)
            End If
        End If

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtInfoContri", ID,
                                                                ReinfComum.IdeEventoTabela(ns, "", "", ""),
                                                                ReinfComum.IdeContri(ns, "1", CaixaEntrada),
                                                                New XElement(ns + "infoContri", Operacao))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R1000", ID)
    End Sub

    ''' <summary>Keeps the event (fields and XML) in R1000REINF under its ID.</summary>
    Public Sub SalvaR1000()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"IND", IND},
            {"PeriodoDe", PeriodoDe}, {"PeriodoAte", PeriodoAte},
            {"PeriodoDeNovaValidade", PeriodoDeNovaValidade}, {"PeriodoAteNovaValidade", PeriodoAteNovaValidade},
            {"classTrib", classTrib}, {"indEscrituracao", indEscrituracao}, {"indDesoneracao", indDesoneracao},
            {"indAcordoIsenMulta", indAcordoIsenMulta}, {"indSitPJ", indSitPJ},
            {"nmCtt", nmCtt}, {"cpfCtt", cpfCtt}, {"foneFixo", foneFixo}, {"foneCel", foneCel}, {"email", email},
            {"ideEFR", ideEFR}, {"cnpjEFR", cnpjEFR},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>The contact of the last R-1000 kept for this CaixaEntrada.</summary>
    Public Sub BuscaDadosContato()
        Dim Linha As DataRow = ReinfComum.ContatoR1000(ConnectionStringMYGASGER, CaixaEntrada)
        If Linha Is Nothing Then Exit Sub
        nmCtt = ReinfComum.Campo(Linha, "nmCtt")
        cpfCtt = ReinfComum.Campo(Linha, "cpfCtt")
        foneFixo = ReinfComum.Campo(Linha, "foneFixo")
        foneCel = ReinfComum.Campo(Linha, "foneCel")
        email = ReinfComum.Campo(Linha, "email")
    End Sub

End Class
