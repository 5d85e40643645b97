''' <summary>
''' EFD-REINF R-4010 (pagamentos ou créditos a beneficiário pessoa física): the event in table
''' R4010REINF and, each in its own table R4010REINF&lt;Grupo&gt; under the event ID and the
''' Sequencial of its own and of its parents, the groups the screen keeps in its grids
''' (dependants, payments and their details, health plan operators). GeraR4010XML builds the
''' evtRetPF event of the layout from the event as loaded by BuscaRegistroIDR4010.
''' </summary>
Public Class R4010Funcoes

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

    Public indRetif As String = "1"
    Public nrRecibo As String = ""
    ''' <summary>As the screen gives it: "01/M/yyyy".</summary>
    Public perApur As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""
    Public tpInscEstab As String = "1"
    Public nrInscEstab As String = ""
    Public cpfBenef As String = ""
    Public nmBenef As String = ""
    Public ideEvtAdic As String = ""

    Public InfoPgtoExt_indNIF As String = ""
    Public InfoPgtoExt_nifBenef As String = ""
    Public InfoPgtoExt_frmTribut As String = ""
    Public InfoPgtoExt_dscLograd As String = ""
    Public InfoPgtoExt_nrLograd As String = ""
    Public InfoPgtoExt_complem As String = ""
    Public InfoPgtoExt_bairro As String = ""
    Public InfoPgtoExt_cidade As String = ""
    Public InfoPgtoExt_estado As String = ""
    Public InfoPgtoExt_codPostal As String = ""
    Public InfoPgtoExt_telef As String = ""

    ''' <summary>
    ''' Tables(0) of each holds the rows of its group: BuscaRegistroIDR4010 loads every row of the
    ''' event (what GeraR4010XML reads), the BuscaRegistros* lookups the rows of one parent.
    ''' </summary>
    Public DataSetIdeDep As New DataSet
    Public DataSetIdePgto As New DataSet
    Public DataSetIdeOpSaude As New DataSet
    Public DataSetInfoReemb As New DataSet
    Public DataSetInfoDependPl As New DataSet
    Public DataSetInfoPgto As New DataSet
    Public DataSetDetDed As New DataSet
    Public DataSetDetDedBenefPen As New DataSet
    Public DataSetRendIsento As New DataSet
    Public DataSetInfoProcRet As New DataSet
    Public DataSetDedSusp As New DataSet
    Public DataSetInfoRRA As New DataSet
    Public DataSetInfoRRAIdeAdv As New DataSet
    Public DataSetInfoProcJud As New DataSet
    Public DataSetInfoProcJudIdeAdv As New DataSet
    Public DataSetInfoPgtoExt As New DataSet

    Private Const Tabela As String = "R4010REINF"
    Private Const SeqIdePgto As String = "Sequencial_idePgto"
    Private Const SeqInfoPgto As String = "Sequencial_infoPgto"

    ''' <summary>A group of the event: its table, the keys of a row and the columns kept.</summary>
    Private Class Grupo
        Public ReadOnly Tabela As String
        Public ReadOnly Chaves() As String
        Public ReadOnly Colunas() As String
        Public Sub New(ByVal Nome As String, ByVal Chaves() As String, ByVal Colunas() As String)
            Tabela = "R4010REINF" & Nome
            Me.Chaves = Chaves
            Me.Colunas = Colunas
        End Sub
    End Class

    Private Shared ReadOnly IdeDep As New Grupo("IdeDep", {"Sequencial"}, {"cpfDep", "relDep", "descrDep"})
    Private Shared ReadOnly IdePgto As New Grupo("IdePgto", {"Sequencial"}, {"natRend", "observ"})
    Private Shared ReadOnly IdeOpSaude As New Grupo("IdeOpSaude", {"Sequencial"}, {"nrInscOperadora", "regANS", "vlrSaude"})
    Private Shared ReadOnly InfoReemb As New Grupo("InfoReemb", {"Sequencial_ideOpSaude", "Sequencial"}, {"tpInscPrestador", "nrInscPrestador", "vlrReemb", "vlrReembAnt"})
    Private Shared ReadOnly InfoDependPl As New Grupo("InfoDependPl", {"Sequencial_ideOpSaude", "Sequencial"}, {"cpfDep", "vlrSaude"})
    Private Shared ReadOnly InfoPgto As New Grupo("InfoPgto", {SeqIdePgto, "Sequencial"},
        {"dtFG", "compFP", "indDecTerc", "vlrRendBruto", "vlrRendTrib", "vlrIR", "indRRA", "indFciScp", "nrInscFciScp", "percSCP", "indJud", "paisResidExt"})
    Private Shared ReadOnly DetDed As New Grupo("DetDed", {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {"indTpDeducao", "vlrDeducao", "infoEntid", "nrInscPrevComp", "vlrPatrocFunp"})
    Private Shared ReadOnly DetDedBenefPen As New Grupo("DetDedBenefPen", {SeqIdePgto, SeqInfoPgto, "Sequencial_detDed", "Sequencial"}, {"cpfDep", "vlrDepen"})
    Private Shared ReadOnly RendIsento As New Grupo("RendIsento", {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {"tpIsencao", "vlrIsento", "descRendimento", "dtLaudo"})
    Private Shared ReadOnly InfoProcRet As New Grupo("InfoProcRet", {SeqIdePgto, SeqInfoPgto, "Sequencial"},
        {"tpProcRet", "nrProcRet", "codSusp", "vlrNRetido", "vlrDepJud", "vlrCmpAnoCal", "vlrCmpAnoAnt", "vlrRendSusp"})
    Private Shared ReadOnly DedSusp As New Grupo("DedSusp", {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet", "Sequencial"}, {"indTpDeducao", "vlrDedSusp"})
    Private Shared ReadOnly InfoRRA As New Grupo("InfoRRA", {SeqIdePgto, SeqInfoPgto},
        {"tpProcRRA", "nrProcRRA", "indOrigRec", "descRRA", "qtdMesesRRA", "cnpjOrigRecurso", "vlrDespCustas", "vlrDespAdvogados"})
    Private Shared ReadOnly InfoRRAIdeAdv As New Grupo("InfoRRAIdeAdv", {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {"tpInscAdv", "nrInscAdv", "vlrAdv"})
    Private Shared ReadOnly InfoProcJud As New Grupo("InfoProcJud", {SeqIdePgto, SeqInfoPgto}, {"nrProc", "indOrigRec", "cnpjOrigRecurso", "descr", "vlrDespCustas", "vlrDespAdvogados"})
    Private Shared ReadOnly InfoProcJudIdeAdv As New Grupo("InfoProcJudIdeAdv", {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {"tpInscAdv", "nrInscAdv", "vlrAdv"})
    Private Shared ReadOnly InfoPgtoExt As New Grupo("InfoPgtoExt", {SeqIdePgto, SeqInfoPgto},
        {"indNIF", "nifBenef", "frmTribut", "dscLograd", "nrLograd", "complem", "bairro", "cidade", "estado", "codPostal", "telef"})

    ''' <summary>The groups under a payment (idePgto), then those under one of its infoPgto.</summary>
    Private Shared ReadOnly GruposDoPagamento() As Grupo = {InfoPgto, DetDed, DetDedBenefPen, RendIsento, InfoProcRet, DedSusp, InfoRRA, InfoRRAIdeAdv, InfoProcJud, InfoProcJudIdeAdv, InfoPgtoExt}

    Private Function Base() As String
        If ConnectionStringMYGASGER IsNot Nothing AndAlso ConnectionStringMYGASGER.Trim <> "" Then Return ConnectionStringMYGASGER
        Return ConnectionStringCENTRALIZADOR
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
        ElseIf Not ReinfComum.CPFValido(cpfBenef) Then
            MensagemErro = "CPF do beneficiário inválido: " & cpfBenef
        End If
        Return MensagemErro = ""
    End Function

    Public Sub SalvaR4010()
        SQL = ReinfComum.GravarLinha(Base(), Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano.ToString}, {"Mes", Mes.ToString}, {"indRetif", indRetif}, {"nrRecibo", nrRecibo},
            {"perApur", perApur}, {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"tpInscEstab", tpInscEstab}, {"nrInscEstab", nrInscEstab},
            {"cpfBenef", cpfBenef}, {"nmBenef", nmBenef}, {"ideEvtAdic", ideEvtAdic}, {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Deletes the event of ID with every group kept under it.</summary>
    Public Sub ExcluiRegistroIDR4010()
        For Each g As Grupo In GruposDoPagamento.Concat({IdePgto, IdeDep, InfoReemb, InfoDependPl, IdeOpSaude})
            ReinfGrade.Exclui(Base(), g.Tabela, ID, {}, {})
        Next
        SQL = ReinfGrade.Exclui(Base(), Tabela, ID, {}, {})
    End Sub

    ''' <summary>Loads the event of ID and every row of its groups (DataSet* fields).</summary>
    Public Sub BuscaRegistroIDR4010()
        Dim Registro As DataTable = ReinfComum.Consultar(Base(), "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-4010 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        indRetif = ReinfComum.Campo(Linha, "indRetif")
        nrRecibo = ReinfComum.Campo(Linha, "nrRecibo")
        perApur = ReinfComum.Campo(Linha, "perApur")
        tpInsc = ReinfComum.Campo(Linha, "tpInsc")
        nrInsc = ReinfComum.Campo(Linha, "nrInsc")
        tpInscEstab = ReinfComum.Campo(Linha, "tpInscEstab")
        nrInscEstab = ReinfComum.Campo(Linha, "nrInscEstab")
        cpfBenef = ReinfComum.Campo(Linha, "cpfBenef")
        nmBenef = ReinfComum.Campo(Linha, "nmBenef")
        ideEvtAdic = ReinfComum.Campo(Linha, "ideEvtAdic")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")

        DataSetIdeDep = Todas(IdeDep)
        DataSetIdePgto = Todas(IdePgto)
        DataSetIdeOpSaude = Todas(IdeOpSaude)
        DataSetInfoReemb = Todas(InfoReemb)
        DataSetInfoDependPl = Todas(InfoDependPl)
        DataSetInfoPgto = Todas(InfoPgto)
        DataSetDetDed = Todas(DetDed)
        DataSetDetDedBenefPen = Todas(DetDedBenefPen)
        DataSetRendIsento = Todas(RendIsento)
        DataSetInfoProcRet = Todas(InfoProcRet)
        DataSetDedSusp = Todas(DedSusp)
        DataSetInfoRRA = Todas(InfoRRA)
        DataSetInfoRRAIdeAdv = Todas(InfoRRAIdeAdv)
        DataSetInfoProcJud = Todas(InfoProcJud)
        DataSetInfoProcJudIdeAdv = Todas(InfoProcJudIdeAdv)
        DataSetInfoPgtoExt = Todas(InfoPgtoExt)
    End Sub

    Private Function Todas(ByVal g As Grupo) As DataSet
        Dim Tabelas As New DataSet
        Tabelas.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & g.Tabela & " WHERE ID = ?", ID.Trim))
        Return Tabelas
    End Function

    ''' <summary>Lists in the grid the R-4010 events kept for the month (Ano, Mes).</summary>
    Public Sub PreencheGridRegistrosGravados(ByVal Grid As DataGridView)
        Dim Principal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, Base(), ConnectionStringCENTRALIZADOR)
        Principal.PreencheGridRegistrosGravados("R4010", Grid, Ano, Mes, "")
    End Sub

#End Region

#Region "Grupos"

    Public Sub SalvaGridR4010IdeDep(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), IdeDep.Tabela, ID, Grid, IdeDep.Chaves, IdeDep.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistroIDR4010IdeDep(ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), IdeDep.Tabela, ID, IdeDep.Chaves, {Sequencial})
    End Sub

    Public Sub SalvaGridR4010IdePgto(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), IdePgto.Tabela, ID, Grid, IdePgto.Chaves, IdePgto.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the payment with everything kept under it.</summary>
    Public Sub ExcluiRegistrosIDR4010IdePgto(ByVal Sequencial As String)
        For Each g As Grupo In GruposDoPagamento
            ReinfGrade.Exclui(Base(), g.Tabela, ID, {SeqIdePgto}, {Sequencial})
        Next
        SQL = ReinfGrade.Exclui(Base(), IdePgto.Tabela, ID, IdePgto.Chaves, {Sequencial})
    End Sub

    Public Sub SalvaGridR4010IdeOpSaude(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), IdeOpSaude.Tabela, ID, Grid, IdeOpSaude.Chaves, IdeOpSaude.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the operator with its reimbursements and dependants.</summary>
    Public Sub ExcluiRegistrosIDR4010IdeOpSaude(ByVal Sequencial As String)
        ReinfGrade.Exclui(Base(), InfoReemb.Tabela, ID, {"Sequencial_ideOpSaude"}, {Sequencial})
        ReinfGrade.Exclui(Base(), InfoDependPl.Tabela, ID, {"Sequencial_ideOpSaude"}, {Sequencial})
        SQL = ReinfGrade.Exclui(Base(), IdeOpSaude.Tabela, ID, IdeOpSaude.Chaves, {Sequencial})
    End Sub

    Public Sub SalvaGridR4010InfoReemb(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoReemb.Tabela, ID, Grid, InfoReemb.Chaves, InfoReemb.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010InfoReemb(ByVal Sequencial_ideOpSaude As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), InfoReemb.Tabela, ID, InfoReemb.Chaves, {Sequencial_ideOpSaude, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoReemb(ByVal Sequencial_ideOpSaude As String)
        DataSetInfoReemb = ReinfGrade.Busca(Base(), InfoReemb.Tabela, ID, {"Sequencial_ideOpSaude"}, {Sequencial_ideOpSaude})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoDependPl(ByVal Sequencial_ideOpSaude As String)
        DataSetInfoDependPl = ReinfGrade.Busca(Base(), InfoDependPl.Tabela, ID, {"Sequencial_ideOpSaude"}, {Sequencial_ideOpSaude})
    End Sub

    Public Sub SalvaGridR4010InfoPgto(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoPgto.Tabela, ID, Grid, InfoPgto.Chaves, InfoPgto.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the infoPgto with the details kept under it.</summary>
    Public Sub ExcluiRegistrosIDR4010InfoPgto(ByVal Sequencial_idePgto As String, ByVal Sequencial As String)
        For Each g As Grupo In GruposDoPagamento.Skip(1)
            ReinfGrade.Exclui(Base(), g.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial})
        Next
        SQL = ReinfGrade.Exclui(Base(), InfoPgto.Tabela, ID, InfoPgto.Chaves, {Sequencial_idePgto, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoPgto(ByVal Sequencial_idePgto As String)
        DataSetInfoPgto = ReinfGrade.Busca(Base(), InfoPgto.Tabela, ID, {SeqIdePgto}, {Sequencial_idePgto})
    End Sub

    Public Sub SalvaGridR4010DetDed(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), DetDed.Tabela, ID, Grid, DetDed.Chaves, DetDed.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the deduction with its pension beneficiaries.</summary>
    Public Sub ExcluiRegistrosIDR4010DetDed(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        ReinfGrade.Exclui(Base(), DetDedBenefPen.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_detDed"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
        SQL = ReinfGrade.Exclui(Base(), DetDed.Tabela, ID, DetDed.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010DetDed(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetDetDed = ReinfGrade.Busca(Base(), DetDed.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub SalvaGridR4010DetDedBenefPen(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), DetDedBenefPen.Tabela, ID, Grid, DetDedBenefPen.Chaves, DetDedBenefPen.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010DetDedBenefPen(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_detDed As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), DetDedBenefPen.Tabela, ID, DetDedBenefPen.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_detDed, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010DetDedBenefPen(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_detDed As String)
        DataSetDetDedBenefPen = ReinfGrade.Busca(Base(), DetDedBenefPen.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_detDed"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_detDed})
    End Sub

    Public Sub SalvaGridR4010RendIsento(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), RendIsento.Tabela, ID, Grid, RendIsento.Chaves, RendIsento.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010RendIsento(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), RendIsento.Tabela, ID, RendIsento.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010RendIsento(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetRendIsento = ReinfGrade.Busca(Base(), RendIsento.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub SalvaGridR4010InfoProcRet(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoProcRet.Tabela, ID, Grid, InfoProcRet.Chaves, InfoProcRet.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the process with its suspended deductions.</summary>
    Public Sub ExcluiRegistrosIDR4010InfoProcRet(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        ReinfGrade.Exclui(Base(), DedSusp.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
        SQL = ReinfGrade.Exclui(Base(), InfoProcRet.Tabela, ID, InfoProcRet.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoProcRet(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoProcRet = ReinfGrade.Busca(Base(), InfoProcRet.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub BuscaRegistrosIDR4010DedSusp(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_infoProcRet As String)
        DataSetDedSusp = ReinfGrade.Busca(Base(), DedSusp.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_infoProcRet})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoRRA(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoRRA = BuscaUnica(InfoRRA, Sequencial_idePgto, Sequencial_infoPgto)
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoRRAIdeAdv(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoRRAIdeAdv = ReinfGrade.Busca(Base(), InfoRRAIdeAdv.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub BuscaRegistroIDR4010InfoProcJud(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoProcJud = BuscaUnica(InfoProcJud, Sequencial_idePgto, Sequencial_infoPgto)
    End Sub

    Public Sub SalvaGridR4010InfoProcJudIdeAdv(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoProcJudIdeAdv.Tabela, ID, Grid, InfoProcJudIdeAdv.Chaves, InfoProcJudIdeAdv.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010InfoProcJudIdeAdv(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), InfoProcJudIdeAdv.Tabela, ID, InfoProcJudIdeAdv.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoProcJudIdeAdv(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoProcJudIdeAdv = ReinfGrade.Busca(Base(), InfoProcJudIdeAdv.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    ''' <summary>Keeps the InfoPgtoExt_* fields as the foreign-resident data of the infoPgto.</summary>
    Public Sub SalvaGridR4010InfoPgtoExt(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        SQL = ReinfGrade.SalvaLinha(Base(), InfoPgtoExt.Tabela, ID, InfoPgtoExt.Chaves, {Sequencial_idePgto, Sequencial_infoPgto}, InfoPgtoExt.Colunas,
            {InfoPgtoExt_indNIF, InfoPgtoExt_nifBenef, InfoPgtoExt_frmTribut, InfoPgtoExt_dscLograd, InfoPgtoExt_nrLograd, InfoPgtoExt_complem,
             InfoPgtoExt_bairro, InfoPgtoExt_cidade, InfoPgtoExt_estado, InfoPgtoExt_codPostal, InfoPgtoExt_telef}, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010InfoPgtoExt(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        SQL = ReinfGrade.Exclui(Base(), InfoPgtoExt.Tabela, ID, InfoPgtoExt.Chaves, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub BuscaRegistroIDR4010InfoPgtoExt(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        DataSetInfoPgtoExt = BuscaUnica(InfoPgtoExt, Sequencial_idePgto, Sequencial_infoPgto)
    End Sub

    ''' <summary>A group kept once per infoPgto (no Sequencial of its own).</summary>
    Private Function BuscaUnica(ByVal g As Grupo, ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String) As DataSet
        Dim Tabelas As New DataSet
        Tabelas.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & g.Tabela & " WHERE ID = ? AND " & SeqIdePgto & " = ? AND " & SeqInfoPgto & " = ?",
                                                ID.Trim, Sequencial_idePgto, Sequencial_infoPgto))
        Return Tabelas
    End Function

#End Region

#Region "XML"

    ''' <summary>
    ''' Builds the evtRetPF event (layout v2.01.02) from the loaded event and its groups, writes it
    ''' under PathXML\REINF and keeps it in XMLEvt.
    ''' </summary>
    Public Sub GeraR4010XML(ByVal PathXML As String, ByVal GCD As String, ByVal IDCentralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evt4010PagtoBeneficiarioPF")
        Dim ideBenef As New XElement(ns + "ideBenef",
                                     ReinfComum.Obr(ns + "cpfBenef", ReinfComum.SoDigitos(cpfBenef)),
                                     ReinfComum.Opc(ns + "nmBenef", nmBenef),
                                     ReinfComum.Opc(ns + "ideEvtAdic", ideEvtAdic))
        For Each d As DataRow In ReinfGrade.Filhas(DataSetIdeDep, {}, {})
            ideBenef.Add(New XElement(ns + "ideDep",
                                      ReinfComum.Obr(ns + "cpfDep", ReinfComum.SoDigitos(ReinfComum.Campo(d, "cpfDep"))),
                                      ReinfComum.Obr(ns + "relDep", ReinfComum.Campo(d, "relDep")),
                                      ReinfComum.Opc(ns + "descrDep", ReinfComum.Campo(d, "descrDep"))))
        Next
        For Each p As DataRow In ReinfGrade.Filhas(DataSetIdePgto, {}, {})
            Dim sp As String = ReinfComum.Campo(p, "Sequencial")
            Dim idePgto As New XElement(ns + "idePgto",
                                        ReinfComum.Obr(ns + "natRend", ReinfComum.Campo(p, "natRend")),
                                        ReinfComum.Opc(ns + "observ", ReinfComum.Campo(p, "observ")))
            For Each i As DataRow In ReinfGrade.Filhas(DataSetInfoPgto, {SeqIdePgto}, {sp})
                idePgto.Add(InfoPgtoXML(ns, i, sp, ReinfComum.Campo(i, "Sequencial")))
            Next
            ideBenef.Add(idePgto)
        Next
        For Each o As DataRow In ReinfGrade.Filhas(DataSetIdeOpSaude, {}, {})
            Dim so As String = ReinfComum.Campo(o, "Sequencial")
            Dim ideOpSaude As New XElement(ns + "ideOpSaude",
                                           ReinfComum.Obr(ns + "nrInsc", ReinfComum.SoDigitos(ReinfComum.Campo(o, "nrInscOperadora"))),
                                           ReinfComum.Opc(ns + "regANS", ReinfComum.Campo(o, "regANS")),
                                           ReinfGrade.ValorObr(ns + "vlrSaude", ReinfComum.Campo(o, "vlrSaude")))
            For Each r As DataRow In ReinfGrade.Filhas(DataSetInfoReemb, {"Sequencial_ideOpSaude"}, {so})
                ideOpSaude.Add(New XElement(ns + "infoReemb",
                                            ReinfComum.Obr(ns + "tpInsc", ReinfComum.Campo(r, "tpInscPrestador")),
                                            ReinfComum.Obr(ns + "nrInsc", ReinfComum.SoDigitos(ReinfComum.Campo(r, "nrInscPrestador"))),
                                            ReinfGrade.ValorOpc(ns + "vlrReemb", ReinfComum.Campo(r, "vlrReemb")),
                                            ReinfGrade.ValorOpc(ns + "vlrReembAnt", ReinfComum.Campo(r, "vlrReembAnt"))))
            Next
            For Each d As DataRow In ReinfGrade.Filhas(DataSetInfoDependPl, {"Sequencial_ideOpSaude"}, {so})
                ideOpSaude.Add(New XElement(ns + "infoDependPl",
                                            ReinfComum.Obr(ns + "cpfDep", ReinfComum.SoDigitos(ReinfComum.Campo(d, "cpfDep"))),
                                            ReinfGrade.ValorObr(ns + "vlrSaude", ReinfComum.Campo(d, "vlrSaude"))))
            Next
            ideBenef.Add(ideOpSaude)
        Next

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtRetPF", ID,
            ReinfComum.IdeEventoPeriodico(ns, indRetif, nrRecibo, ReinfGrade.Periodo(perApur), "", "", ""),
            ReinfComum.IdeContri(ns, tpInsc, If(nrInsc.Trim = "", CaixaEntrada, nrInsc)),
            New XElement(ns + "ideEstab",
                         ReinfComum.Obr(ns + "tpInscEstab", ReinfComum.PadraoSeVazio(tpInscEstab, "1")),
                         ReinfComum.Obr(ns + "nrInscEstab", ReinfComum.SoDigitos(nrInscEstab)),
                         ideBenef))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R4010", ID)
    End Sub

    Private Function InfoPgtoXML(ByVal ns As XNamespace, ByVal i As DataRow, ByVal sp As String, ByVal si As String) As XElement
        Dim Chaves() As String = {SeqIdePgto, SeqInfoPgto}
        Dim Valores() As String = {sp, si}
        Dim infoPgto As New XElement(ns + "infoPgto",
                                     ReinfComum.Obr(ns + "dtFG", ReinfGrade.Data(i, "dtFG")),
                                     ReinfComum.Opc(ns + "compFP", ReinfGrade.Mes(i, "compFP")),
                                     ReinfComum.Opc(ns + "indDecTerc", ReinfComum.Campo(i, "indDecTerc")),
                                     ReinfGrade.ValorObr(ns + "vlrRendBruto", ReinfComum.Campo(i, "vlrRendBruto")),
                                     ReinfGrade.ValorOpc(ns + "vlrRendTrib", ReinfComum.Campo(i, "vlrRendTrib")),
                                     ReinfGrade.ValorOpc(ns + "vlrIR", ReinfComum.Campo(i, "vlrIR")),
                                     ReinfComum.Opc(ns + "indRRA", ReinfComum.Campo(i, "indRRA")),
                                     ReinfComum.Opc(ns + "indFciScp", ReinfComum.Campo(i, "indFciScp")),
                                     ReinfComum.Opc(ns + "nrInscFciScp", ReinfComum.SoDigitos(ReinfComum.Campo(i, "nrInscFciScp"))),
                                     ReinfGrade.ValorOpc(ns + "percSCP", ReinfComum.Campo(i, "percSCP")),
                                     ReinfComum.Opc(ns + "indJud", ReinfComum.Campo(i, "indJud")),
                                     ReinfComum.Opc(ns + "paisResidExt", ReinfComum.Campo(i, "paisResidExt")))
        For Each d As DataRow In ReinfGrade.Filhas(DataSetDetDed, Chaves, Valores)
            Dim detDed As New XElement(ns + "detDed",
                                       ReinfComum.Obr(ns + "indTpDeducao", ReinfComum.Campo(d, "indTpDeducao")),
                                       ReinfGrade.ValorObr(ns + "vlrDeducao", ReinfComum.Campo(d, "vlrDeducao")),
                                       ReinfComum.Opc(ns + "infoEntid", ReinfComum.Campo(d, "infoEntid")),
                                       ReinfComum.Opc(ns + "nrInscPrevComp", ReinfComum.SoDigitos(ReinfComum.Campo(d, "nrInscPrevComp"))),
                                       ReinfGrade.ValorOpc(ns + "vlrPatrocFunp", ReinfComum.Campo(d, "vlrPatrocFunp")))
            For Each b As DataRow In ReinfGrade.Filhas(DataSetDetDedBenefPen, {SeqIdePgto, SeqInfoPgto, "Sequencial_detDed"}, {sp, si, ReinfComum.Campo(d, "Sequencial")})
                detDed.Add(New XElement(ns + "benefPen",
                                        ReinfComum.Obr(ns + "cpfDep", ReinfComum.SoDigitos(ReinfComum.Campo(b, "cpfDep"))),
                                        ReinfGrade.ValorObr(ns + "vlrDepen", ReinfComum.Campo(b, "vlrDepen"))))
            Next
            infoPgto.Add(detDed)
        Next
        For Each r As DataRow In ReinfGrade.Filhas(DataSetRendIsento, Chaves, Valores)
            infoPgto.Add(New XElement(ns + "rendIsento",
                                      ReinfComum.Obr(ns + "tpIsencao", ReinfComum.Campo(r, "tpIsencao")),
                                      ReinfGrade.ValorObr(ns + "vlrIsento", ReinfComum.Campo(r, "vlrIsento")),
                                      ReinfComum.Opc(ns + "descRendimento", ReinfComum.Campo(r, "descRendimento")),
                                      ReinfComum.Opc(ns + "dtLaudo", ReinfGrade.Data(r, "dtLaudo"))))
        Next
        For Each p As DataRow In ReinfGrade.Filhas(DataSetInfoProcRet, Chaves, Valores)
            Dim infoProcRet As New XElement(ns + "infoProcRet",
                                            ReinfComum.Obr(ns + "tpProcRet", ReinfComum.Campo(p, "tpProcRet")),
                                            ReinfComum.Obr(ns + "nrProcRet", ReinfComum.Campo(p, "nrProcRet")),
                                            ReinfComum.Opc(ns + "codSusp", ReinfComum.Campo(p, "codSusp")),
                                            ReinfGrade.ValorOpc(ns + "vlrNRetido", ReinfComum.Campo(p, "vlrNRetido")),
                                            ReinfGrade.ValorOpc(ns + "vlrDepJud", ReinfComum.Campo(p, "vlrDepJud")),
                                            ReinfGrade.ValorOpc(ns + "vlrCmpAnoCal", ReinfComum.Campo(p, "vlrCmpAnoCal")),
                                            ReinfGrade.ValorOpc(ns + "vlrCmpAnoAnt", ReinfComum.Campo(p, "vlrCmpAnoAnt")),
                                            ReinfGrade.ValorOpc(ns + "vlrRendSusp", ReinfComum.Campo(p, "vlrRendSusp")))
            For Each s As DataRow In ReinfGrade.Filhas(DataSetDedSusp, {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet"}, {sp, si, ReinfComum.Campo(p, "Sequencial")})
                infoProcRet.Add(New XElement(ns + "dedSusp",
                                             ReinfComum.Obr(ns + "indTpDeducao", ReinfComum.Campo(s, "indTpDeducao")),
                                             ReinfGrade.ValorOpc(ns + "vlrDedSusp", ReinfComum.Campo(s, "vlrDedSusp"))))
            Next
            infoPgto.Add(infoProcRet)
        Next
        For Each r As DataRow In ReinfGrade.Filhas(DataSetInfoRRA, Chaves, Valores).Take(1)
            infoPgto.Add(New XElement(ns + "infoRRA",
                                      ReinfComum.Obr(ns + "tpProcRRA", ReinfComum.Campo(r, "tpProcRRA")),
                                      ReinfComum.Opc(ns + "nrProcRRA", ReinfComum.Campo(r, "nrProcRRA")),
                                      ReinfComum.Obr(ns + "indOrigRec", ReinfComum.Campo(r, "indOrigRec")),
                                      ReinfComum.Opc(ns + "descRRA", ReinfComum.Campo(r, "descRRA")),
                                      ReinfComum.Obr(ns + "qtdMesesRRA", ReinfComum.Campo(r, "qtdMesesRRA")),
                                      ReinfComum.Opc(ns + "cnpjOrigRecurso", ReinfComum.SoDigitos(ReinfComum.Campo(r, "cnpjOrigRecurso"))),
                                      DespProcJud(ns, r, DataSetInfoRRAIdeAdv, Chaves, Valores)))
        Next
        For Each j As DataRow In ReinfGrade.Filhas(DataSetInfoProcJud, Chaves, Valores).Take(1)
            infoPgto.Add(New XElement(ns + "infoProcJud",
                                      ReinfComum.Obr(ns + "nrProc", ReinfComum.Campo(j, "nrProc")),
                                      ReinfComum.Obr(ns + "indOrigRec", ReinfComum.Campo(j, "indOrigRec")),
                                      ReinfComum.Opc(ns + "cnpjOrigRecurso", ReinfComum.SoDigitos(ReinfComum.Campo(j, "cnpjOrigRecurso"))),
                                      ReinfComum.Opc(ns + "desc", ReinfComum.Campo(j, "descr")),
                                      DespProcJud(ns, j, DataSetInfoProcJudIdeAdv, Chaves, Valores)))
        Next
        For Each x As DataRow In ReinfGrade.Filhas(DataSetInfoPgtoExt, Chaves, Valores).Take(1)
            Dim endExt As New XElement(ns + "endExt",
                                       ReinfComum.Opc(ns + "dscLograd", ReinfComum.Campo(x, "dscLograd")),
                                       ReinfComum.Opc(ns + "nrLograd", ReinfComum.Campo(x, "nrLograd")),
                                       ReinfComum.Opc(ns + "complem", ReinfComum.Campo(x, "complem")),
                                       ReinfComum.Opc(ns + "bairro", ReinfComum.Campo(x, "bairro")),
                                       ReinfComum.Opc(ns + "cidade", ReinfComum.Campo(x, "cidade")),
                                       ReinfComum.Opc(ns + "estado", ReinfComum.Campo(x, "estado")),
                                       ReinfComum.Opc(ns + "codPostal", ReinfComum.Campo(x, "codPostal")),
                                       ReinfComum.Opc(ns + "telef", ReinfComum.Campo(x, "telef")))
            infoPgto.Add(New XElement(ns + "infoPgtoExt",
                                      ReinfComum.Obr(ns + "indNIF", ReinfComum.Campo(x, "indNIF")),
                                      ReinfComum.Opc(ns + "nifBenef", ReinfComum.Campo(x, "nifBenef")),
                                      ReinfComum.Obr(ns + "frmTribut", ReinfComum.Campo(x, "frmTribut")),
                                      If(endExt.HasElements, endExt, Nothing)))
        Next
        Return infoPgto
    End Function

    ''' <summary>The despProcJud of a RRA or judicial process, with its lawyers; Nothing when it has no expenses nor lawyers.</summary>
    Private Function DespProcJud(ByVal ns As XNamespace, ByVal Linha As DataRow, ByVal Advogados As DataSet, ByVal Chaves() As String, ByVal Valores() As String) As XElement
        Dim Desp As New XElement(ns + "despProcJud",
                                 ReinfGrade.ValorObr(ns + "vlrDespCustas", ReinfComum.Campo(Linha, "vlrDespCustas")),
                                 ReinfGrade.ValorObr(ns + "vlrDespAdvogados", ReinfComum.Campo(Linha, "vlrDespAdvogados")))
        Dim ComAdvogado As Boolean = False
        For Each a As DataRow In ReinfGrade.Filhas(Advogados, Chaves, Valores)
            Desp.Add(New XElement(ns + "ideAdv",
                                  ReinfComum.Obr(ns + "tpInscAdv", ReinfComum.Campo(a, "tpInscAdv")),
                                  ReinfComum.Obr(ns + "nrInscAdv", ReinfComum.SoDigitos(ReinfComum.Campo(a, "nrInscAdv"))),
                                  ReinfGrade.ValorOpc(ns + "vlrAdv", ReinfComum.Campo(a, "vlrAdv"))))
            ComAdvogado = True
        Next
        If Not ComAdvogado AndAlso ReinfComum.ValorLayout(ReinfComum.Campo(Linha, "vlrDespCustas")) & ReinfComum.ValorLayout(ReinfComum.Campo(Linha, "vlrDespAdvogados")) = "" Then Return Nothing
        Return Desp
    End Function

#End Region

End Class
