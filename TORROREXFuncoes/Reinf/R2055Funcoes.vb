''' <summary>
''' EFD-REINF R-2055 (aquisição de produção rural): one producer per event, kept in table
''' R2055REINF.
''' </summary>
Public Class R2055Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""
    ''' <summary>The last SQL run, for the REINF log.</summary>
    Public SQL As String = ""

    Public indRetif As String = "1"
    Public perApur As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""
    Public tpInscAdq As String = "1"
    Public nrInscAdq As String = ""
    Public tpInscProd As String = ""
    Public nrInscProd As String = ""
    ''' <summary>indAquis of the layout (1 = aquisição de produtor rural PF, ...).</summary>
    Public detAquis As String = ""
    Public vlrBruto As String = ""
    Public vlrCPDescPR As String = ""
    Public vlrRatDescPR As String = ""
    Public vlrSenarDesc As String = ""

    Public XMLEvt As String = ""

    Private Const Tabela As String = "R2055REINF"

    ''' <summary>The ID of the event already kept for this producer in the month ("" when none).</summary>
    Public Sub BuscaRegistroIDR2055Telas()
        SQL = "SELECT TOP 1 ID FROM " & Tabela & " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND nrInscProd = ? ORDER BY DataHora DESC"
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, SQL, CaixaEntrada, Ano.ToString, Mes.ToString, nrInscProd.Trim)
        ID = If(Registro.Rows.Count = 0, "", ReinfComum.Campo(Registro.Rows(0), "ID"))
    End Sub

    ''' <summary>Loads the event of this ID.</summary>
    Public Sub BuscaRegistroIDR2055()
        SQL = "SELECT * FROM " & Tabela & " WHERE ID = ?"
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, SQL, ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-2055 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        CaixaEntrada = ReinfComum.Campo(Linha, "CaixaEntrada")
        Ano = ReinfComum.Campo(Linha, "Ano")
        Mes = ReinfComum.Campo(Linha, "Mes")
        indRetif = ReinfComum.Campo(Linha, "indRetif")
        perApur = ReinfComum.Campo(Linha, "perApur")
        tpInsc = ReinfComum.Campo(Linha, "tpInsc")
        nrInsc = ReinfComum.Campo(Linha, "nrInsc")
        tpInscAdq = ReinfComum.Campo(Linha, "tpInscAdq")
        nrInscAdq = ReinfComum.Campo(Linha, "nrInscAdq")
        tpInscProd = ReinfComum.Campo(Linha, "tpInscProd")
        nrInscProd = ReinfComum.Campo(Linha, "nrInscProd")
        detAquis = ReinfComum.Campo(Linha, "detAquis")
        vlrBruto = ReinfComum.Campo(Linha, "vlrBruto")
        vlrCPDescPR = ReinfComum.Campo(Linha, "vlrCPDescPR")
        vlrRatDescPR = ReinfComum.Campo(Linha, "vlrRatDescPR")
        vlrSenarDesc = ReinfComum.Campo(Linha, "vlrSenarDesc")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")
    End Sub

    Public Sub SalvaR2055()
        SQL = ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano.ToString}, {"Mes", Mes.ToString}, {"indRetif", indRetif}, {"perApur", perApur},
            {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"tpInscAdq", tpInscAdq}, {"nrInscAdq", nrInscAdq},
            {"tpInscProd", tpInscProd}, {"nrInscProd", nrInscProd}, {"detAquis", detAquis},
            {"vlrBruto", vlrBruto}, {"vlrCPDescPR", vlrCPDescPR}, {"vlrRatDescPR", vlrRatDescPR}, {"vlrSenarDesc", vlrSenarDesc},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Builds the evtAqProd event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR2055XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evt2055AquisicaoProdRural")
        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtAqProd", ID,
            ReinfComum.IdeEventoPeriodico(ns, indRetif, "", perApur, "", "", ""),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            New XElement(ns + "infoAquisProd",
                         New XElement(ns + "ideEstabAdquir",
                                      ReinfComum.Obr(ns + "tpInscAdq", tpInscAdq),
                                      ReinfComum.Obr(ns + "nrInscAdq", ReinfComum.SoDigitos(nrInscAdq)),
                                      New XElement(ns + "ideProdutor",
                                                   ReinfComum.Obr(ns + "tpInscProd", tpInscProd),
                                                   ReinfComum.Obr(ns + "nrInscProd", ReinfComum.SoDigitos(nrInscProd)),
                                                   New XElement(ns + "detAquis",
                                                                ReinfComum.Obr(ns + "indAquis", detAquis),
                                                                ReinfComum.Obr(ns + "vlrBruto", ReinfComum.ValorLayout(vlrBruto)),
                                                                ReinfComum.Obr(ns + "vlrCPDescPR", ReinfComum.ValorLayout(vlrCPDescPR)),
                                                                ReinfComum.Obr(ns + "vlrRatDescPR", ReinfComum.ValorLayout(vlrRatDescPR)),
                                                                ReinfComum.Obr(ns + "vlrSenarDesc", ReinfComum.ValorLayout(vlrSenarDesc)))))))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R2055", ID)
    End Sub

End Class
