''' <summary>
''' EFD-REINF R-2070 (retenções na fonte - IR, CSLL, Cofins, PIS/PASEP - pagamentos diversos): the
''' screen sets the fields, ValidaConteudo checks them, GeraR2070XML builds the evtPgtosDivs event
''' and SalvaR2070 keeps it in table R2070REINF. The event exists only in the REINF 1.x layouts,
''' so its XML carries the namespace of layout v1_03_02.
''' </summary>
Public Class R2070Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""
    ''' <summary>The description of codPgto the screen looked up (BuscaCodPagto).</summary>
    Public CodPagtoClass As String = ""
    Public NumDocNFS As String = ""

    ' ideEvento / ideContri
    Public indRetif As String = "1"
    Public nrRecibo As String = ""
    Public perApur As String = ""
    Public tpAmb As String = ""
    Public procEmi As String = ""
    Public verProc As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""

    ' ideBenef
    Public codPgto As String = ""
    Public tpInscBenef As String = ""
    Public nrInscBenef As String = ""
    Public nmRazaoBenef As String = ""

    ' infoResidExt
    Public PaisResid As String = ""
    Public codPostal As String = ""
    Public dscLograd As String = ""
    Public nrLograd As String = ""
    Public complem As String = ""
    Public bairro As String = ""
    Public cidade As String = ""
    Public indNIF As String = ""
    Public nifBenef As String = ""
    Public relFontePagad As String = ""

    ' infoMolestia
    Public dtLaudo As String = ""

    ' ideEstab
    Public tpInscEstab As String = ""
    Public nrInscEstab As String = ""

    ' pgtoResidExt
    Public dtPagtoExt As String = ""
    Public tpRendimentoExt As String = ""
    Public formaTributacaoExt As String = ""
    Public vlrPgtoExt As String = ""
    Public vlrRetExt As String = ""

    ' pgtoPJ
    Public dtPagtoPJ As String = ""
    Public vlrRendTributavelPJ As String = ""
    Public vlrRetPJ As String = ""
    Public nrProcJudPJ As String = ""
    Public codSuspPJ As String = ""
    Public indOrigemRecursosPJ As String = ""
    Public cnpjOrigemRecursosPJ As String = ""
    Public vlrDespCustasPJ As String = ""
    Public vlrDespAdvogadosPJ As String = ""
    Public tpInscAdvogadoPJ As String = ""
    Public nrInscAdvogadoPJ As String = ""
    Public vlrAdvogadoPJ As String = ""

    ' pgtoPF
    Public dtPgtoPF As String = ""
    Public indSuspExigPF As String = ""
    Public indDecTerceiroPF As String = ""
    Public vlrRendTributavelPF As String = ""
    Public vlrIRFPF As String = ""
    Public indTpDeducaoPF As String = ""
    Public vlrDeducaoPF As String = ""
    Public tpIsencaoPF As String = ""
    Public vlrIsentoPF As String = ""
    Public descRendimentoPF As String = ""
    Public indPerReferenciaPF As String = ""
    Public perRefPagtoPF As Date = Today
    Public vlrRendTributavelCompPF As String = ""
    Public vlrCompAnoCalendPF As String = ""
    Public vlrCompAnoAntPF As String = ""

    ' pgtoPF/infoRRA and its despProcJud (CJ)
    Public tpProcRRA As String = ""
    Public nrProcRRA As String = ""
    Public codSuspRRA As String = ""
    Public natRRA As String = ""
    Public qtdMesesRRA As String = ""
    Public vlrDespCustasCJ As String = ""
    Public vlrDespAdvogadosCJ As String = ""
    Public tpInscAdvogadoCJ As String = ""
    Public nrInscAdvogadoCJ As String = ""
    Public vlrAdvogadoCJ As String = ""

    ' pgtoPF/infoProcJud (JudDJ) and depJudicial
    Public nrProcJudDJ As String = ""
    Public codSuspJudDJ As String = ""
    Public indOrigemRecursosDJ As String = ""
    Public cnpjOrigemRecursosJudDJ As String = ""
    Public vlrDepJudicialJudDJ As String = ""
    Public vlrDespCustasJudDJ As String = ""
    Public vlrDespAdvogadosJudDJ As String = ""
    Public tpInscAdvogadoProcJudDJ As String = ""
    Public nrInscAdvogadoJudDJ As String = ""
    Public vlrAdvogadoJudDJ As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R2070REINF"
    ''' <summary>Code of Brazil in the countries table: a beneficiary of another country is resident abroad.</summary>
    Private Const PaisBrasil As String = "105"

    Private Shared Function Espaco() As XNamespace
        Return XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/evtPgtosDivs/v1_03_02")
    End Function

    ''' <summary>True when the beneficiary lives outside Brazil (a country other than Brazil is chosen).</summary>
    Public Function ResidenteExterior() As Boolean
        Dim Pais As String = If(PaisResid, "").Trim
        Return Pais <> "" AndAlso Pais.TrimStart("0"c) <> PaisBrasil AndAlso Pais.TrimStart("0"c) <> PaisBrasil & "8"
    End Function

    ''' <summary>True for a date typed "dd/MM/yyyy" (the screen's masked boxes), whatever the culture.</summary>
    Private Shared Function DataValida(ByVal Data As String) As Boolean
        Dim d As Date
        Return Date.TryParseExact(If(Data, "").Trim, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
    End Function

    Private Shared Function Preenchido(ByVal Valor As String) As Boolean
        Return ReinfComum.ValorLayout(Valor) <> "" AndAlso ReinfComum.ValorLayout(Valor) <> "0,00"
    End Function

    ''' <summary>Checks the fields the event needs; the reasons go to MensagemErro.</summary>
    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If indRetif.Trim = "2" AndAlso nrRecibo.Trim = "" Then Erros.Add("Número do recibo do evento retificado não informado.")
        If perApur.Trim = "" Then Erros.Add("Período de apuração não informado.")
        If codPgto.Trim = "" Then Erros.Add("Código de pagamento não informado.")
        If nmRazaoBenef.Trim = "" Then Erros.Add("Nome ou razão social do beneficiário não informado.")
        If tpInscBenef.Trim = "1" AndAlso Not ReinfComum.CNPJValido(nrInscBenef) Then Erros.Add("CNPJ do beneficiário inválido.")
        If tpInscBenef.Trim = "2" AndAlso Not ReinfComum.CPFValido(nrInscBenef) Then Erros.Add("CPF do beneficiário inválido.")
        If tpInscEstab.Trim = "" OrElse ReinfComum.SoDigitos(nrInscEstab) = "" Then Erros.Add("Estabelecimento pagador não informado.")
        If ResidenteExterior() Then
            If dscLograd.Trim = "" Then Erros.Add("Logradouro do beneficiário residente no exterior não informado.")
            If indNIF.Trim = "" Then Erros.Add("Indicativo do NIF não informado.")
            If indNIF.Trim = "1" AndAlso nifBenef.Trim = "" Then Erros.Add("NIF do beneficiário não informado.")
            If Not DataValida(dtPagtoExt) Then Erros.Add("Data do pagamento ao residente no exterior inválida.")
            If tpRendimentoExt.Trim = "" Then Erros.Add("Tipo de rendimento do residente no exterior não informado.")
            If formaTributacaoExt.Trim = "" Then Erros.Add("Forma de tributação do residente no exterior não informada.")
        ElseIf tpInscBenef.Trim = "1" Then
            If Not DataValida(dtPagtoPJ) Then Erros.Add("Data do pagamento à pessoa jurídica inválida.")
        Else
            If Not DataValida(dtPgtoPF) Then Erros.Add("Data do pagamento à pessoa física inválida.")
            If indSuspExigPF.Trim = "" Then Erros.Add("Indicativo de suspensão de exigibilidade não informado.")
            If indDecTerceiroPF.Trim = "" Then Erros.Add("Indicativo de décimo terceiro não informado.")
        End If
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>despProcJud with its lawyer (ideAdvogado), or Nothing when no amount was given.</summary>
    Private Shared Function DespProcJud(ByVal ns As XNamespace, ByVal Custas As String, ByVal Advogados As String,
                                        ByVal tpInscAdv As String, ByVal nrInscAdv As String, ByVal vlrAdv As String) As XElement
        If Not Preenchido(Custas) AndAlso Not Preenchido(Advogados) Then Return Nothing
        Dim desp As New XElement(ns + "despProcJud",
                                 ReinfComum.Obr(ns + "vlrDespCustas", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(Custas), "0,00")),
                                 ReinfComum.Obr(ns + "vlrDespAdvogados", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(Advogados), "0,00")))
        If ReinfComum.SoDigitos(nrInscAdv) <> "" Then
            desp.Add(New XElement(ns + "ideAdvogado",
                                  ReinfComum.Obr(ns + "tpInscAdvogado", tpInscAdv),
                                  ReinfComum.Obr(ns + "nrInscAdvogado", ReinfComum.SoDigitos(nrInscAdv)),
                                  ReinfComum.Opc(ns + "vlrAdvogado", ReinfComum.ValorLayout(vlrAdv))))
        End If
        Return desp
    End Function

    Private Shared Function InfoProcJud(ByVal ns As XNamespace, ByVal nrProc As String, ByVal codSusp As String, ByVal indOrigem As String,
                                        ByVal cnpjOrigem As String, ByVal Desp As XElement) As XElement
        If nrProc.Trim = "" Then Return Nothing
        Dim info As New XElement(ns + "infoProcJud",
                                 ReinfComum.Obr(ns + "nrProcJud", nrProc),
                                 ReinfComum.Opc(ns + "codSusp", codSusp),
                                 ReinfComum.Obr(ns + "indOrigemRecursos", ReinfComum.PadraoSeVazio(indOrigem, "1")),
                                 Desp)
        If indOrigem.Trim = "2" Then
            info.Add(New XElement(ns + "origemRecursos", ReinfComum.Obr(ns + "cnpjOrigemRecursos", ReinfComum.SoDigitos(cnpjOrigem))))
        End If
        Return info
    End Function

    ''' <summary>
    ''' Builds the evtPgtosDivs event from the fields into XMLEvt (and, when PathXML is given,
    ''' into a file under it): the beneficiary, resident abroad (infoResidExt and pgtoResidExt) or
    ''' in Brazil as a company (pgtoPJ) or a person (pgtoPF with its deductions, exemptions,
    ''' competences, RRA, judicial processes and deposit).
    ''' </summary>
    Public Sub GeraR2070XML(Optional ByVal PathXML As String = "")
        Dim ns As XNamespace = Espaco()

        Dim ideBenef As New XElement(ns + "ideBenef",
                                     ReinfComum.Obr(ns + "codPgto", codPgto),
                                     ReinfComum.Opc(ns + "tpInscBenef", If(ResidenteExterior(), "", tpInscBenef)),
                                     ReinfComum.Opc(ns + "nrInscBenef", If(ResidenteExterior(), "", ReinfComum.SoDigitos(nrInscBenef))),
                                     ReinfComum.Obr(ns + "nmRazaoBenef", nmRazaoBenef))
        If ResidenteExterior() Then
            ideBenef.Add(New XElement(ns + "infoResidExt",
                                      New XElement(ns + "infoEnder",
                                                   ReinfComum.Obr(ns + "paisResid", PaisResid),
                                                   ReinfComum.Obr(ns + "dscLograd", dscLograd),
                                                   ReinfComum.Opc(ns + "nrLograd", nrLograd),
                                                   ReinfComum.Opc(ns + "complem", complem),
                                                   ReinfComum.Opc(ns + "bairro", bairro),
                                                   ReinfComum.Opc(ns + "cidade", cidade),
                                                   ReinfComum.Opc(ns + "codPostal", codPostal)),
                                      New XElement(ns + "infoFiscal",
                                                   ReinfComum.Obr(ns + "indNIF", indNIF),
                                                   ReinfComum.Opc(ns + "nifBenef", nifBenef),
                                                   ReinfComum.Opc(ns + "relFontePagad", relFontePagad))))
        End If
        If DataValida(dtLaudo) Then
            ideBenef.Add(New XElement(ns + "infoMolestia", ReinfComum.Obr(ns + "dtLaudo", ReinfComum.DataLayout(dtLaudo))))
        End If

        Dim ideEstab As New XElement(ns + "ideEstab",
                                     ReinfComum.Obr(ns + "tpInsc", ReinfComum.PadraoSeVazio(tpInscEstab, "1")),
                                     ReinfComum.Obr(ns + "nrInsc", ReinfComum.SoDigitos(nrInscEstab)))

        If ResidenteExterior() Then
            ideEstab.Add(New XElement(ns + "pgtoResidExt",
                                      ReinfComum.Obr(ns + "dtPagto", ReinfComum.DataLayout(dtPagtoExt)),
                                      ReinfComum.Obr(ns + "tpRendimento", tpRendimentoExt),
                                      ReinfComum.Obr(ns + "formaTributacao", formaTributacaoExt),
                                      ReinfComum.Obr(ns + "vlrPgto", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrPgtoExt), "0,00")),
                                      ReinfComum.Obr(ns + "vlrRet", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrRetExt), "0,00"))))
        ElseIf tpInscBenef.Trim = "1" Then
            Dim pgtoPJ As New XElement(ns + "pgtoPJ",
                                       ReinfComum.Obr(ns + "dtPagto", ReinfComum.DataLayout(dtPagtoPJ)),
                                       ReinfComum.Obr(ns + "vlrRendTributavel", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrRendTributavelPJ), "0,00")),
                                       ReinfComum.Obr(ns + "vlrRet", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrRetPJ), "0,00")),
                                       InfoProcJud(ns, nrProcJudPJ, codSuspPJ, indOrigemRecursosPJ, cnpjOrigemRecursosPJ,
                                                   DespProcJud(ns, vlrDespCustasPJ, vlrDespAdvogadosPJ, tpInscAdvogadoPJ, nrInscAdvogadoPJ, vlrAdvogadoPJ)))
            ideEstab.Add(New XElement(ns + "pgtoResidBR", pgtoPJ))
        Else
            Dim pgtoPF As New XElement(ns + "pgtoPF",
                                       ReinfComum.Obr(ns + "dtPgto", ReinfComum.DataLayout(dtPgtoPF)),
                                       ReinfComum.Obr(ns + "indSuspExig", ReinfComum.PadraoSeVazio(indSuspExigPF, "N")),
                                       ReinfComum.Obr(ns + "indDecTerceiro", ReinfComum.PadraoSeVazio(indDecTerceiroPF, "N")),
                                       ReinfComum.Obr(ns + "vlrRendTributavel", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrRendTributavelPF), "0,00")),
                                       ReinfComum.Obr(ns + "vlrIRRF", ReinfComum.PadraoSeVazio(ReinfComum.ValorLayout(vlrIRFPF), "0,00")))
            If indTpDeducaoPF.Trim <> "" AndAlso Preenchido(vlrDeducaoPF) Then
                pgtoPF.Add(New XElement(ns + "detDeducao",
                                        ReinfComum.Obr(ns + "indTpDeducao", indTpDeducaoPF),
                                        ReinfComum.Obr(ns + "vlrDeducao", ReinfComum.ValorLayout(vlrDeducaoPF))))
            End If
            If tpIsencaoPF.Trim <> "" AndAlso Preenchido(vlrIsentoPF) Then
                pgtoPF.Add(New XElement(ns + "rendIsento",
                                        ReinfComum.Obr(ns + "tpIsencao", tpIsencaoPF),
                                        ReinfComum.Obr(ns + "vlrIsento", ReinfComum.ValorLayout(vlrIsentoPF)),
                                        ReinfComum.Opc(ns + "descRendimento", descRendimentoPF)))
            End If
            If indPerReferenciaPF.Trim <> "" AndAlso Preenchido(vlrRendTributavelCompPF) Then
                pgtoPF.Add(New XElement(ns + "detCompet",
                                        ReinfComum.Obr(ns + "indPerReferencia", indPerReferenciaPF),
                                        ReinfComum.Obr(ns + "perRefPagto", Format(perRefPagtoPF, "yyyy-MM")),
                                        ReinfComum.Obr(ns + "vlrRendTributavel", ReinfComum.ValorLayout(vlrRendTributavelCompPF))))
            End If
            If Preenchido(vlrCompAnoCalendPF) OrElse Preenchido(vlrCompAnoAntPF) Then
                pgtoPF.Add(New XElement(ns + "compJud",
                                        ReinfComum.Opc(ns + "vlrCompAnoCalend", ReinfComum.ValorLayout(vlrCompAnoCalendPF)),
                                        ReinfComum.Opc(ns + "vlrCompAnoAnt", ReinfComum.ValorLayout(vlrCompAnoAntPF))))
            End If
            If nrProcRRA.Trim <> "" Then
                pgtoPF.Add(New XElement(ns + "infoRRA",
                                        ReinfComum.Obr(ns + "tpProcRRA", tpProcRRA),
                                        ReinfComum.Obr(ns + "nrProcRRA", nrProcRRA),
                                        ReinfComum.Opc(ns + "codSusp", codSuspRRA),
                                        ReinfComum.Obr(ns + "natRRA", natRRA),
                                        ReinfComum.Obr(ns + "qtdMesesRRA", CInt(Val(qtdMesesRRA)).ToString),
                                        DespProcJud(ns, vlrDespCustasCJ, vlrDespAdvogadosCJ, tpInscAdvogadoCJ, nrInscAdvogadoCJ, vlrAdvogadoCJ)))
            End If
            pgtoPF.Add(InfoProcJud(ns, nrProcJudDJ, codSuspJudDJ, indOrigemRecursosDJ, cnpjOrigemRecursosJudDJ,
                                   DespProcJud(ns, vlrDespCustasJudDJ, vlrDespAdvogadosJudDJ, tpInscAdvogadoProcJudDJ, nrInscAdvogadoJudDJ, vlrAdvogadoJudDJ)))
            If Preenchido(vlrDepJudicialJudDJ) Then
                pgtoPF.Add(New XElement(ns + "depJudicial", ReinfComum.Obr(ns + "vlrDepJudicial", ReinfComum.ValorLayout(vlrDepJudicialJudDJ))))
            End If
            ideEstab.Add(New XElement(ns + "pgtoResidBR", pgtoPF))
        End If
        ideBenef.Add(ideEstab)

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtPgtosDivs", ID,
            ReinfComum.IdeEventoPeriodico(ns, indRetif, nrRecibo, perApur, tpAmb, procEmi, verProc),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            ideBenef)
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R2070", ID)
    End Sub

    Private Function Colunas() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"CodPagtoClass", CodPagtoClass}, {"NumDocNFS", NumDocNFS},
            {"indRetif", indRetif}, {"nrRecibo", nrRecibo}, {"perApur", perApur}, {"tpAmb", tpAmb}, {"procEmi", procEmi}, {"verProc", verProc},
            {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"codPgto", codPgto}, {"tpInscBenef", tpInscBenef}, {"nrInscBenef", nrInscBenef},
            {"nmRazaoBenef", nmRazaoBenef}, {"PaisResid", PaisResid}, {"codPostal", codPostal}, {"dscLograd", dscLograd}, {"nrLograd", nrLograd},
            {"complem", complem}, {"bairro", bairro}, {"cidade", cidade}, {"indNIF", indNIF}, {"nifBenef", nifBenef}, {"relFontePagad", relFontePagad},
            {"dtLaudo", dtLaudo}, {"tpInscEstab", tpInscEstab}, {"nrInscEstab", nrInscEstab},
            {"dtPagtoExt", dtPagtoExt}, {"tpRendimentoExt", tpRendimentoExt}, {"formaTributacaoExt", formaTributacaoExt}, {"vlrPgtoExt", vlrPgtoExt}, {"vlrRetExt", vlrRetExt},
            {"dtPagtoPJ", dtPagtoPJ}, {"vlrRendTributavelPJ", vlrRendTributavelPJ}, {"vlrRetPJ", vlrRetPJ}, {"nrProcJudPJ", nrProcJudPJ}, {"codSuspPJ", codSuspPJ},
            {"indOrigemRecursosPJ", indOrigemRecursosPJ}, {"cnpjOrigemRecursosPJ", cnpjOrigemRecursosPJ}, {"vlrDespCustasPJ", vlrDespCustasPJ},
            {"vlrDespAdvogadosPJ", vlrDespAdvogadosPJ}, {"tpInscAdvogadoPJ", tpInscAdvogadoPJ}, {"nrInscAdvogadoPJ", nrInscAdvogadoPJ}, {"vlrAdvogadoPJ", vlrAdvogadoPJ},
            {"dtPgtoPF", dtPgtoPF}, {"indSuspExigPF", indSuspExigPF}, {"indDecTerceiroPF", indDecTerceiroPF}, {"vlrRendTributavelPF", vlrRendTributavelPF},
            {"vlrIRFPF", vlrIRFPF}, {"indTpDeducaoPF", indTpDeducaoPF}, {"vlrDeducaoPF", vlrDeducaoPF}, {"tpIsencaoPF", tpIsencaoPF}, {"vlrIsentoPF", vlrIsentoPF},
            {"descRendimentoPF", descRendimentoPF}, {"indPerReferenciaPF", indPerReferenciaPF}, {"perRefPagtoPF", perRefPagtoPF},
            {"vlrRendTributavelCompPF", vlrRendTributavelCompPF}, {"vlrCompAnoCalendPF", vlrCompAnoCalendPF}, {"vlrCompAnoAntPF", vlrCompAnoAntPF},
            {"tpProcRRA", tpProcRRA}, {"nrProcRRA", nrProcRRA}, {"codSuspRRA", codSuspRRA}, {"natRRA", natRRA}, {"qtdMesesRRA", qtdMesesRRA},
            {"vlrDespCustasCJ", vlrDespCustasCJ}, {"vlrDespAdvogadosCJ", vlrDespAdvogadosCJ}, {"tpInscAdvogadoCJ", tpInscAdvogadoCJ},
            {"nrInscAdvogadoCJ", nrInscAdvogadoCJ}, {"vlrAdvogadoCJ", vlrAdvogadoCJ},
            {"nrProcJudDJ", nrProcJudDJ}, {"codSuspJudDJ", codSuspJudDJ}, {"indOrigemRecursosDJ", indOrigemRecursosDJ},
            {"cnpjOrigemRecursosJudDJ", cnpjOrigemRecursosJudDJ}, {"vlrDepJudicialJudDJ", vlrDepJudicialJudDJ}, {"vlrDespCustasJudDJ", vlrDespCustasJudDJ},
            {"vlrDespAdvogadosJudDJ", vlrDespAdvogadosJudDJ}, {"tpInscAdvogadoProcJudDJ", tpInscAdvogadoProcJudDJ},
            {"nrInscAdvogadoJudDJ", nrInscAdvogadoJudDJ}, {"vlrAdvogadoJudDJ", vlrAdvogadoJudDJ},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}}
    End Function

    ''' <summary>Keeps the event (fields and XML) in R2070REINF under its ID.</summary>
    Public Sub SalvaR2070()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, Colunas())
    End Sub

    ''' <summary>Loads the fields of the event of this ID.</summary>
    Public Sub BuscaRegistroIDR2070()
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-2070 " & ID & " não encontrado.")
        PreencheCampos(Registro.Rows(0))
    End Sub

    ''' <summary>Fills every field from a row of R2070REINF (columns of the same names).</summary>
    Public Sub PreencheCampos(ByVal Linha As DataRow)
        For Each Nome As String In Colunas().Keys
            If Nome = "DataHora" Then Continue For
            Dim Campo As Reflection.FieldInfo = Me.GetType.GetField(Nome)
            Dim Texto As String = ReinfComum.Campo(Linha, Nome)
            If Campo.FieldType Is GetType(Date) Then
                If IsDate(Texto) Then Campo.SetValue(Me, CDate(Texto))
            Else
                Campo.SetValue(Me, Texto)
            End If
        Next
    End Sub

    ''' <summary>The sequence (5 digits) that ends the next R-2070 ID: one more than the events kept.</summary>
    Public Function BuscaUltimoIDR2070() As String
        Dim Contagem As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT COUNT(*) AS Qtde FROM " & Tabela)
        Dim Qtde As Integer = CInt(Contagem.Rows(0)("Qtde"))
        Return ((Qtde Mod 99999) + 1).ToString("00000")
    End Function

    ''' <summary>The countries (TORROREXPaises: Codigo, Pais) in the combo: the code is the value, the name the text.</summary>
    Public Sub PreencheComboPaises(ByVal Combo As ComboBox)
        Dim Paises As DataTable = ReinfComum.Consultar(ConnectionStringCENTRALIZADOR, "SELECT Codigo, Pais FROM TORROREXPaises WITH (NOLOCK) ORDER BY Pais")
        Combo.DataSource = Paises
        Combo.ValueMember = "Codigo"
        Combo.DisplayMember = "Pais"
        Combo.SelectedIndex = -1
    End Sub

    ''' <summary>Name and address of the beneficiary nrInscBenef (Participante and its city in TORROREXMunicipio).</summary>
    Public Sub BuscaDadosParticipante()
        Dim Dados As DataTable = ReinfComum.Consultar(ConnectionStringCENTRALIZADOR,
            "SELECT p.*, m.Cidade AS NomeCidade FROM Participante p WITH (NOLOCK) LEFT JOIN TORROREXMunicipio m WITH (NOLOCK) ON m.Codigo = p.CodigoCidade WHERE p.CnpjCpf = ?",
            ReinfComum.SoDigitos(nrInscBenef))
        If Dados.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Dados.Rows(0)
        nmRazaoBenef = ReinfComum.Campo(Linha, "RazaoSocial")
        codPostal = ReinfComum.Campo(Linha, "CEP")
        dscLograd = ReinfComum.Campo(Linha, "Endereco")
        nrLograd = ReinfComum.Campo(Linha, "Numero")
        complem = ReinfComum.Campo(Linha, "Complemento")
        bairro = ReinfComum.Campo(Linha, "Bairro")
        cidade = ReinfComum.Campo(Linha, "NomeCidade")
    End Sub

    ''' <summary>
    ''' The events of the month (Ano, Mes) of the CaixaEntrada go into GridRelatorio, and the
    ''' workbook gets the events grid on its first sheet and them on the second.
    ''' </summary>
    Public Sub ExportaExcel(ByVal GridEventos As DataGridView, ByVal GridRelatorio As DataGridView, ByVal Ano As String, ByVal Mes As String)
        GridRelatorio.DataSource = ReinfComum.Consultar(ConnectionStringMYGASGER,
            "SELECT * FROM " & Tabela & " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY ID", CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString)
        TORROREXMonitorFuncoes.ExportToExcel2Grids(GridEventos, GridRelatorio, "", False, True)
    End Sub

End Class
