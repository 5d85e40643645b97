''' <summary>
''' EFD-REINF R-1070 (tabela de processos administrativos/judiciais), kept in table R1070REINF.
''' </summary>
Public Class R1070Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""

    Public tpAmb As String = ""
    Public procEmi As String = ""
    Public verProc As String = ""

    ''' <summary>I = inclusão, A = alteração, E = exclusão.</summary>
    Public IND As String = "I"
    ''' <summary>Validity as "MM/yyyy".</summary>
    Public PeriodoDe As String = ""
    Public PeriodoAte As String = ""
    Public PeriodoDeNovaValidade As String = ""
    Public PeriodoAteNovaValidade As String = ""

    ''' <summary>1 = administrativo, 2 = judicial.</summary>
    Public tpProc As String = ""
    Public nrProc As String = ""
    Public indAutoria As String = ""
    Public codSusp As String = ""
    Public indSusp As String = ""
    ''' <summary>"dd/MM/yyyy".</summary>
    Public dtDecisao As String = ""
    Public indDeposito As String = ""
    Public ufVara As String = ""
    Public codMunic As String = ""
    Public idVara As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R1070REINF"

    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If PeriodoDe.Trim = "" Then Erros.Add("Início da validade não informado.")
        If tpProc.Trim <> "1" AndAlso tpProc.Trim <> "2" Then Erros.Add("Tipo do processo não informado.")
        If nrProc.Trim = "" Then Erros.Add("Número do processo não informado.")
        If IND <> "E" Then
            If indSusp.Trim = "" Then Erros.Add("Indicativo de suspensão da exigibilidade não informado.")
            If dtDecisao.Trim = "" Then Erros.Add("Data da decisão não informada.")
            If indDeposito.Trim = "" Then Erros.Add("Indicativo de depósito não informado.")
            If tpProc.Trim = "2" Then
                If indAutoria.Trim = "" Then Erros.Add("Autoria da ação judicial não informada.")
                If ufVara.Trim.Length <> 2 Then Erros.Add("UF da vara não informada.")
                If ReinfComum.SoDigitos(codMunic).Length <> 7 Then Erros.Add("Código do município da vara deve ter 7 dígitos.")
                If idVara.Trim = "" Then Erros.Add("Identificação da vara não informada.")
            End If
        End If
        If IND = "A" AndAlso PeriodoDeNovaValidade.Trim = "" Then Erros.Add("Início da nova validade não informado.")
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>Builds the evtTabProcesso event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR1070XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evtTabProcesso")

        Dim ideProcesso As New XElement(ns + "ideProcesso",
                                        ReinfComum.Obr(ns + "tpProc", tpProc),
                                        ReinfComum.Obr(ns + "nrProc", nrProc),
                                        ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(PeriodoDe)),
                                        ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(PeriodoAte)))
        If IND <> "E" Then
            If tpProc.Trim = "2" Then ideProcesso.Add(ReinfComum.Obr(ns + "indAutoria", indAutoria))
            ideProcesso.Add(New XElement(ns + "infoSusp",
                                         ReinfComum.Opc(ns + "codSusp", codSusp),
                                         ReinfComum.Obr(ns + "indSusp", indSusp),
                                         ReinfComum.Obr(ns + "dtDecisao", ReinfComum.DataLayout(dtDecisao)),
                                         ReinfComum.Obr(ns + "indDeposito", indDeposito)))
            If tpProc.Trim = "2" Then
                ideProcesso.Add(New XElement(ns + "dadosProcJud",
                                             ReinfComum.Obr(ns + "ufVara", ufVara.ToUpper),
                                             ReinfComum.Obr(ns + "codMunic", ReinfComum.SoDigitos(codMunic)),
                                             ReinfComum.Obr(ns + "idVara", idVara)))
            End If
        End If

        Dim Operacao As XElement
        If IND = "E" Then
            Operacao = New XElement(ns + "exclusao", ideProcesso)
        ElseIf IND = "A" Then
            Operacao = New XElement(ns + "alteracao", ideProcesso,
                                    New XElement(ns + "novaValidade",
                                                 ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(PeriodoDeNovaValidade)),
                                                 ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(PeriodoAteNovaValidade))))
        Else
            Operacao = New XElement(ns + "inclusao", ideProcesso)
        End If

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtTabProcesso", ID,
                                                                ReinfComum.IdeEventoTabela(ns, tpAmb, procEmi, verProc),
                                                                ReinfComum.IdeContri(ns, "1", CaixaEntrada),
                                                                New XElement(ns + "infoProcesso", Operacao))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R1070", ID)
    End Sub

    Public Sub SalvaR1070()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"IND", IND},
            {"tpAmb", tpAmb}, {"procEmi", procEmi}, {"verProc", verProc},
            {"PeriodoDe", PeriodoDe}, {"PeriodoAte", PeriodoAte},
            {"PeriodoDeNovaValidade", PeriodoDeNovaValidade}, {"PeriodoAteNovaValidade", PeriodoAteNovaValidade},
            {"tpProc", tpProc}, {"nrProc", nrProc}, {"indAutoria", indAutoria}, {"codSusp", codSusp},
            {"indSusp", indSusp}, {"dtDecisao", dtDecisao}, {"indDeposito", indDeposito},
            {"ufVara", ufVara}, {"codMunic", codMunic}, {"idVara", idVara},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Loads the event of this ID.</summary>
    Public Sub BuscaRegistroIDR1070()
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-1070 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        CaixaEntrada = ReinfComum.Campo(Linha, "CaixaEntrada")
        Ano = ReinfComum.Campo(Linha, "Ano")
        Mes = ReinfComum.Campo(Linha, "Mes")
        IND = ReinfComum.Campo(Linha, "IND")
        tpAmb = ReinfComum.Campo(Linha, "tpAmb")
        procEmi = ReinfComum.Campo(Linha, "procEmi")
        verProc = ReinfComum.Campo(Linha, "verProc")
        PeriodoDe = ReinfComum.Campo(Linha, "PeriodoDe")
        PeriodoAte = ReinfComum.Campo(Linha, "PeriodoAte")
        PeriodoDeNovaValidade = ReinfComum.Campo(Linha, "PeriodoDeNovaValidade")
        PeriodoAteNovaValidade = ReinfComum.Campo(Linha, "PeriodoAteNovaValidade")
        tpProc = ReinfComum.Campo(Linha, "tpProc")
        nrProc = ReinfComum.Campo(Linha, "nrProc")
        indAutoria = ReinfComum.Campo(Linha, "indAutoria")
        codSusp = ReinfComum.Campo(Linha, "codSusp")
        indSusp = ReinfComum.Campo(Linha, "indSusp")
        dtDecisao = ReinfComum.Campo(Linha, "dtDecisao")
        indDeposito = ReinfComum.Campo(Linha, "indDeposito")
        ufVara = ReinfComum.Campo(Linha, "ufVara")
        codMunic = ReinfComum.Campo(Linha, "codMunic")
        idVara = ReinfComum.Campo(Linha, "idVara")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")
        Usuario = ReinfComum.Campo(Linha, "Usuario")
    End Sub

End Class
