''' <summary>
''' EFD-REINF R-4020 (pagamentos ou créditos a beneficiário pessoa jurídica): the event in table
''' R4020REINF, its payments in R4020REINFIdePgto, their infoPgto in R4020REINFInfoPgto, the
''' retentions of each infoPgto in R4020REINFRetencoes and its processes in
''' R4020REINFInfoProcRet. GeraR4020XML builds the evtRetPJ event of the layout.
''' </summary>
Public Class R4020Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""
    ''' <summary>The last SQL run, for the REINF log.</summary>
    Public SQL As String = ""
    Public MensagemErro As String = ""
    Public XMLEvt As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsCentralizador As String = ""
    ''' <summary>Where the event came from ("Manual" for the screen).</summary>
    Public OrigemRegistro As String = ""

    Public indRetif As String = "1"
    Public nrRecibo As String = ""
    ''' <summary>As the screen gives it: "01/M/yyyy".</summary>
    Public perApur As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""
    Public tpInscEstab As String = "1"
    Public nrInscEstab As String = ""
    Public cnpjBenef As String = ""
    Public nmBenef As String = ""
    Public isenImun As String = ""
    Public ideEvtAdic As String = ""

    Public retencoes_vlrBaseIR As String = ""
    Public retencoes_vlrIR As String = ""
    Public retencoes_vlrBaseAgreg As String = ""
    Public retencoes_vlrAgreg As String = ""
    Public retencoes_vlrBaseCSLL As String = ""
    Public retencoes_vlrCSLL As String = ""
    Public retencoes_vlrBaseCofins As String = ""
    Public retencoes_vlrCofins As String = ""
    Public retencoes_vlrBasePP As String = ""
    Public retencoes_vlrPP As String = ""

    ''' <summary>Tables(0): the payments (idePgto) of the event, filled by BuscaRegistroIDR4020.</summary>
    Public DataSetIdePgto As New DataSet
    ''' <summary>Tables(0) of each: every infoPgto, retention and process of the event (BuscaRegistroIDR4020), read by GeraR4020XML.</summary>
    Public DataSetInfoPgto As New DataSet
    Public DataSetRetencoes As New DataSet
    Public DataSetInfoProcRet As New DataSet

    Private Const Tabela As String = "R4020REINF"
    Private Const TabelaIdePgto As String = "R4020REINFIdePgto"
    Private Const TabelaInfoPgto As String = "R4020REINFInfoPgto"
    Private Const TabelaRetencoes As String = "R4020REINFRetencoes"
    Private Const TabelaInfoProcRet As String = "R4020REINFInfoProcRet"
    Private Const SeqIdePgto As String = "Sequencial_idePgto"
    Private Const SeqInfoPgto As String = "Sequencial_infoPgto"
    Private Shared ReadOnly ColunasRetencoes() As String = {"vlrBaseIR", "vlrIR", "vlrBaseAgreg", "vlrAgreg", "vlrBaseCSLL", "vlrCSLL", "vlrBaseCofins", "vlrCofins", "vlrBasePP", "vlrPP"}
    Private Shared ReadOnly ColunasInfoProcRet() As String = {"tpProcRet", "nrProcRet", "codSusp", "vlrBaseSuspIR", "vlrNIR", "vlrDepIR", "vlrBaseSuspCSLL", "vlrNCSLL", "vlrDepCSLL",
                                                              "vlrBaseSuspCofins", "vlrNCofins", "vlrDepCofins", "vlrBaseSuspPP", "vlrNPP", "vlrDepPP"}

    Private Function Base() As String
        If ConnectionStringMYGASGER IsNot Nothing AndAlso ConnectionStringMYGASGER.Trim <> "" Then Return ConnectionStringMYGASGER
        Return ConnectionStringCENTRALIZADOR
    End Function

    ''' <summary>
    ''' The natures of income (table 01 of the layout) that payments to legal persons take: the
    ''' code is the value, "code - description" the text. Binds the grid column or the combo.
    ''' </summary>
    Public Function CriaComboNatRend(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim combo As New ComboItem()
        For Each n As String() In {
            New String() {"12001", "Lucro e Dividendo"},
            New String() {"16002", "Demais Rendimentos de juros e comissões"},
            New String() {"16005", "Demais Rendimentos de qualquer natureza"},
            New String() {"17001", "Alimentação"},
            New String() {"17002", "Energia elétrica"},
            New String() {"17003", "Serviços prestados com emprego de materiais"},
            New String() {"17004", "Construção Civil por empreitada com emprego de materiais"},
            New String() {"17005", "Serviços hospitalares de que trata o art. 30 da IN RFB nº 1.234/2012"},
            New String() {"17006", "Transporte de cargas, exceto os relacionados na natureza de rendimento 17017"},
            New String() {"17007", "Serviços de auxílio diagnóstico e terapia, patologia clínica, imagenologia, anatomia patológica e citopatológica, medicina nuclear e análises e patologias clínicas, exames por métodos gráficos, procedimentos endoscópicos, radioterapia, quimioterapia, diálise e oxigenoterapia hiperbárica"},
            New String() {"17008", "Produtos farmacêuticos, de perfumaria, de toucador ou de higiene pessoal adquiridos de produtor, importador, distribuidor ou varejista, exceto os das naturezas 17019 a 17022"},
            New String() {"17009", "Mercadorias e bens em geral"},
            New String() {"17010", "Gasolina, inclusive de aviação, óleo diesel, GLP, combustíveis derivados de petróleo ou de gás natural, QAV e demais derivados de petróleo, adquiridos de refinarias, demais produtores, importadores, distribuidor ou varejista"},
            New String() {"17011", "Álcool etílico hidratado, inclusive para fins carburantes, adquirido diretamente de produtor, importador ou do distribuidor"},
            New String() {"17012", "Biodiesel adquirido de produtor ou importador"},
            New String() {"17013", "Gasolina, exceto de aviação, óleo diesel e GLP, derivados de petróleo ou de gás natural e QAV adquiridos de distribuidores e comerciantes varejistas"},
            New String() {"17014", "Álcool etílico hidratado nacional, inclusive para fins carburantes, adquirido de comerciante varejista"},
            New String() {"17015", "Biodiesel adquirido de distribuidores e comerciantes varejistas"},
            New String() {"17016", "Biodiesel adquirido de produtor detentor regular do selo Combustível Social"},
            New String() {"17017", "Transporte internacional de cargas efetuado por empresas nacionais"},
            New String() {"17018", "Estaleiros navais brasileiros nas atividades de construção, conservação, modernização, conversão e reparo de embarcações registradas no REB"},
            New String() {"17019", "Produtos de perfumaria, de toucador e de higiene pessoal do § 1º do art. 22 da IN RFB nº 1.234/2012, adquiridos de distribuidores e comerciantes varejistas"},
            New String() {"17020", "Produtos a que se refere o § 2º do art. 22 da IN RFB nº 1.234/2012"},
            New String() {"17021", "Produtos de que tratam as alíneas c a k do inciso I do art. 5º da IN RFB nº 1.234/2012"},
            New String() {"17022", "Outros produtos ou serviços beneficiados com isenção, não incidência ou alíquotas zero da Cofins e da Contribuição para o PIS/Pasep"},
            New String() {"17023", "Passagens aéreas, rodoviárias e demais serviços de transporte de passageiros, exceto transporte internacional de passageiros efetuado por empresas nacionais"},
            New String() {"17024", "Transporte internacional de passageiros efetuado por empresas nacionais"},
            New String() {"17025", "Serviços prestados por associações profissionais ou assemelhadas e cooperativas"},
            New String() {"17026", "Serviços prestados por bancos, caixas econômicas, sociedades de crédito, distribuidoras de títulos, arrendamento mercantil, cooperativas de crédito, seguros privados, capitalização e previdência complementar aberta"},
            New String() {"17027", "Seguro Saúde"},
            New String() {"17028", "Serviços de abastecimento de água"},
            New String() {"17029", "Telefone"},
            New String() {"17030", "Correio e telégrafos"},
            New String() {"17031", "Vigilância"},
            New String() {"17032", "Limpeza"},
            New String() {"17033", "Locação de mão de obra"},
            New String() {"17034", "Intermediação de negócios"},
            New String() {"17035", "Administração, locação ou cessão de bens imóveis, móveis e direitos de qualquer natureza"},
            New String() {"17036", "Factoring"},
            New String() {"17037", "Plano de saúde humano, veterinário ou odontológico com valores fixos por servidor, por empregado ou por animal"},
            New String() {"17038", "Pagamento efetuado a sociedade cooperativa pelo fornecimento de bens, conforme art. 24 da IN RFB nº 1.234/2012"},
            New String() {"17039", "Serviços prestados com emprego de materiais, inclusive o da alínea c do inciso II do art. 27 da IN RFB nº 1.234/2012"},
            New String() {"17040", "Demais serviços"}}
            combo.add(n(0) & " - " & n(1), n(0))
        Next
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
        Return True
    End Function

#Region "Evento"

    ''' <summary>Checks what the layout requires of the event before it is saved (MensagemErro says why not).</summary>
    Public Function ValidaConteudo() As Boolean
        MensagemErro = ""
        If ID.Trim = "" Then
            MensagemErro = "Informe o ID do evento."
        ElseIf ReinfGrade.Periodo(perApur) = "" Then
            MensagemErro = "Informe o período de apuração."
        ElseIf indRetif.Trim = "2" AndAlso nrRecibo.Trim = "" Then
            MensagemErro = "Informe o número do recibo do arquivo a ser retificado."
        ElseIf tpInscEstab.Trim = "1" AndAlso Not ReinfComum.CNPJValido(nrInscEstab) Then
            MensagemErro = "CNPJ do estabelecimento inválido: " & nrInscEstab
        ElseIf Not ReinfComum.CNPJValido(cnpjBenef) Then
            MensagemErro = "CNPJ do beneficiário inválido: " & cnpjBenef
        End If
        Return MensagemErro = ""
    End Function

    Public Sub SalvaR4020()
        SQL = ReinfComum.GravarLinha(Base(), Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano.ToString}, {"Mes", Mes.ToString}, {"indRetif", indRetif}, {"nrRecibo", nrRecibo},
            {"perApur", perApur}, {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"tpInscEstab", tpInscEstab}, {"nrInscEstab", nrInscEstab},
            {"cnpjBenef", cnpjBenef}, {"nmBenef", nmBenef}, {"isenImun", isenImun}, {"ideEvtAdic", ideEvtAdic}, {"OrigemRegistro", OrigemRegistro},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Keeps the XML built by GeraR4020XML in the event of ID.</summary>
    Public Sub SalvaXML()
        SQL = "UPDATE " & Tabela & " SET XMLEvt = ? WHERE ID = ?"
        ReinfComum.Executar(Base(), SQL, XMLEvt, ID.Trim)
    End Sub

    ''' <summary>Deletes the event of ID with everything kept under it.</summary>
    Public Sub ExcluiRegistroIDR4020()
        For Each Filha As String In TabelasDoInfoPgto.Concat({TabelaInfoPgto, TabelaIdePgto})
            ReinfGrade.Exclui(Base(), Filha, ID, {}, {})
        Next
        SQL = ReinfGrade.Exclui(Base(), Tabela, ID, {}, {})
    End Sub

    ''' <summary>Loads the event of ID with its payments, infoPgto, retentions, processes, court processes with their lawyers and payments abroad.</summary>
    Public Sub BuscaRegistroIDR4020()
        Dim Registro As DataTable = ReinfComum.Consultar(Base(), "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-4020 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        indRetif = ReinfComum.Campo(Linha, "indRetif")
        nrRecibo = ReinfComum.Campo(Linha, "nrRecibo")
        perApur = ReinfComum.Campo(Linha, "perApur")
        tpInsc = ReinfComum.Campo(Linha, "tpInsc")
        nrInsc = ReinfComum.Campo(Linha, "nrInsc")
        tpInscEstab = ReinfComum.Campo(Linha, "tpInscEstab")
        nrInscEstab = ReinfComum.Campo(Linha, "nrInscEstab")
        cnpjBenef = ReinfComum.Campo(Linha, "cnpjBenef")
        nmBenef = ReinfComum.Campo(Linha, "nmBenef")
        isenImun = ReinfComum.Campo(Linha, "isenImun")
        ideEvtAdic = ReinfComum.Campo(Linha, "ideEvtAdic")
        OrigemRegistro = ReinfComum.Campo(Linha, "OrigemRegistro")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")
        DataSetIdePgto = ReinfGrade.Busca(Base(), TabelaIdePgto, ID, {}, {})
        DataSetInfoPgto = ReinfGrade.Busca(Base(), TabelaInfoPgto, ID, {}, {})
        DataSetRetencoes = New DataSet
        DataSetRetencoes.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaRetencoes & " WHERE ID = ?", ID.Trim))
        DataSetInfoProcRet = ReinfGrade.Busca(Base(), TabelaInfoProcRet, ID, {}, {})
        BuscaSecoesEvento()
    End Sub

    ''' <summary>Lists in the grid the R-4020 events kept for the month (Ano, Mes).</summary>
    Public Sub PreencheGridRegistrosGravados(ByVal Grid As DataGridView)
        Dim Principal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, Base(), ConnectionStringCENTRALIZADOR)
        Principal.PreencheGridRegistrosGravados("R4020", Grid, Ano, Mes, "")
    End Sub

    ''' <summary>Prints the list of the R-4020 events kept for the month (Ano, Mes).</summary>
    Public Sub ImprimeRelatorio()
        SQL = "SELECT ID, perApur, nrInscEstab, cnpjBenef, nmBenef, indRetif, nrRecibo FROM " & Tabela & " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY ID"
        Dim Eventos As DataTable = ReinfComum.Consultar(Base(), SQL, CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString)
        ReinfGrade.ImprimeLista(MySettingsNomeCentralizador & " - R-4020 - Pagamentos a pessoa jurídica - " & CInt(Mes).ToString("00") & "/" & Ano & " - " & CaixaEntrada,
                                Eventos, {"ID", "perApur", "nrInscEstab", "cnpjBenef", "nmBenef", "indRetif", "nrRecibo"})
    End Sub

#End Region

#Region "Grupos"

    ''' <summary>
    ''' Keeps the retencoes_* fields as the retentions of the infoPgto; with every value empty
    ''' the infoPgto is left without retentions.
    ''' </summary>
    Public Sub SalvaR4020Retencoes(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        Dim Valores() As Object = {retencoes_vlrBaseIR, retencoes_vlrIR, retencoes_vlrBaseAgreg, retencoes_vlrAgreg, retencoes_vlrBaseCSLL,
                                   retencoes_vlrCSLL, retencoes_vlrBaseCofins, retencoes_vlrCofins, retencoes_vlrBasePP, retencoes_vlrPP}
        If Valores.All(Function(v) v Is Nothing OrElse v.ToString.Trim = "") Then
            SQL = ReinfGrade.Exclui(Base(), TabelaRetencoes, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
        Else
            SQL = ReinfGrade.SalvaLinha(Base(), TabelaRetencoes, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto}, ColunasRetencoes, Valores, Usuario)
        End If
    End Sub

    Public Sub SalvaGridR4020InfoProcRet(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), TabelaInfoProcRet, ID, Grid, {SeqIdePgto, SeqInfoPgto, "Sequencial"}, ColunasInfoProcRet, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4020InfoProcRet(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), TabelaInfoProcRet, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

#End Region

#Region "XML"

    ''' <summary>
    ''' Builds the evtRetPJ event (layout v2.01.02) from the loaded event, writes it under
    ''' PathXML\REINF and keeps it in XMLEvt.
    ''' </summary>
    Public Sub GeraR4020XML(ByVal PathXML As String, ByVal GCD As String, ByVal IDCentralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evt4020PagtoBeneficiarioPJ")
        Dim ideBenef As New XElement(ns + "ideBenef",
                                     ReinfComum.Obr(ns + "cnpjBenef", ReinfComum.SoDigitos(cnpjBenef)),
                                     ReinfComum.Opc(ns + "nmBenef", nmBenef),
                                     ReinfComum.Opc(ns + "isenImun", isenImun),
                                     ReinfComum.Opc(ns + "ideEvtAdic", ideEvtAdic))
        For Each p As DataRow In ReinfGrade.Filhas(DataSetIdePgto, {}, {})
            Dim sp As String = ReinfComum.Campo(p, "Sequencial")
            Dim idePgto As New XElement(ns + "idePgto",
                                        ReinfComum.Obr(ns + "natRend", ReinfComum.Campo(p, "natRend")),
                                        ReinfComum.Opc(ns + "observ", ReinfComum.Campo(p, "observ")))
            For Each i As DataRow In ReinfGrade.Filhas(DataSetInfoPgto, {SeqIdePgto}, {sp})
                Dim Chaves() As String = {SeqIdePgto, SeqInfoPgto}
                Dim Valores() As String = {sp, ReinfComum.Campo(i, "Sequencial")}
                Dim infoPgto As New XElement(ns + "infoPgto",
                                             ReinfComum.Obr(ns + "dtFG", ReinfGrade.Data(i, "dtFG")),
                                             ReinfGrade.ValorObr(ns + "vlrBruto", ReinfComum.Campo(i, "vlrBruto")),
                                             ReinfComum.Opc(ns + "indFciScp", ReinfComum.Campo(i, "indFciScp")),
                                             ReinfComum.Opc(ns + "nrInscFciScp", ReinfComum.SoDigitos(ReinfComum.Campo(i, "nrInscFciScp"))),
                                             ReinfGrade.ValorOpc(ns + "percSCP", ReinfComum.Campo(i, "percSCP")),
                                             ReinfComum.Opc(ns + "indJud", ReinfComum.Campo(i, "indJud")),
                                             ReinfComum.Opc(ns + "paisResidExt", ReinfComum.Campo(i, "paisResidExt")),
                                             ReinfComum.Opc(ns + "dtEscrCont", ReinfGrade.Data(i, "dtEscrCont")),
                                             ReinfComum.Opc(ns + "observ", ReinfComum.Campo(i, "observ")))
                For Each r As DataRow In ReinfGrade.Filhas(DataSetRetencoes, Chaves, Valores).Take(1)
                    Dim retencoes As New XElement(ns + "retencoes", ColunasRetencoes.Select(Function(c) ReinfGrade.ValorOpc(ns + c, ReinfComum.Campo(r, c))))
                    If retencoes.HasElements Then infoPgto.Add(retencoes)
                Next
                For Each pr As DataRow In ReinfGrade.Filhas(DataSetInfoProcRet, Chaves, Valores)
                    infoPgto.Add(New XElement(ns + "infoProcRet",
                                              ReinfComum.Obr(ns + "tpProcRet", ReinfComum.Campo(pr, "tpProcRet")),
                                              ReinfComum.Obr(ns + "nrProcRet", ReinfComum.Campo(pr, "nrProcRet")),
                                              ReinfComum.Opc(ns + "codSusp", ReinfComum.Campo(pr, "codSusp")),
                                              ColunasInfoProcRet.Skip(3).Select(Function(c) ReinfGrade.ValorOpc(ns + c, ReinfComum.Campo(pr, c)))))
                Next
                SecoesInfoPgtoXML(ns, infoPgto, Valores)
                idePgto.Add(infoPgto)
            Next
            ideBenef.Add(idePgto)
        Next

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtRetPJ", ID,
            ReinfComum.IdeEventoPeriodico(ns, indRetif, nrRecibo, ReinfGrade.Periodo(perApur), "", "", ""),
            ReinfComum.IdeContri(ns, tpInsc, If(nrInsc.Trim = "", CaixaEntrada, nrInsc)),
            New XElement(ns + "ideEstab",
                         ReinfComum.Obr(ns + "tpInscEstab", ReinfComum.PadraoSeVazio(tpInscEstab, "1")),
                         ReinfComum.Obr(ns + "nrInscEstab", ReinfComum.SoDigitos(nrInscEstab)),
                         ideBenef))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R4020", ID)
    End Sub

#End Region

End Class
