''' <summary>
''' The R-4020 screen of 002 (R4020) also keeps, through this class, the payments (idePgto) of the
''' beneficiary, the payment details (infoPgto) of each, the lawyers (ideAdv) of the court
''' process of a payment detail and its payment abroad (infoPgtoExt), each in its table
''' R4020REINF&lt;Grupo&gt; under the event ID; GeraR4020XML takes the lawyers, the court process
''' and the payment abroad into each infoPgto through SecoesInfoPgtoXML.
''' </summary>
Partial Public Class R4020Funcoes

    Public DataSetInfoProcJud As New DataSet
    Public DataSetIdeAdv As New DataSet
    Public DataSetInfoPgtoExt As New DataSet

    Private Const TabelaIdeAdv As String = "R4020REINFInfoProcJudIdeAdv"
    Private Const TabelaInfoPgtoExt As String = "R4020REINFInfoPgtoExt"
    Private Shared ReadOnly ColunasIdePgto() As String = {"natRend", "observ"}
    Private Shared ReadOnly ColunasInfoPgto() As String = {"dtFG", "vlrBruto", "indFciScp", "nrInscFciScp", "percSCP", "indJud", "paisResidExt"}
    Private Shared ReadOnly ColunasIdeAdv() As String = {"tpInscAdv", "nrInscAdv", "vlrAdv"}
    Private Shared ReadOnly ColunasInfoPgtoExt() As String = {"indNIF", "nifBenef", "relFontPg", "frmTribut", "dscLograd", "nrLograd", "complem", "bairro", "cidade", "estado", "codPostal", "telef"}

    ''' <summary>The tables kept under one payment detail (infoPgto).</summary>
    Private Shared ReadOnly TabelasDoInfoPgto() As String = {TabelaRetencoes, TabelaInfoProcRet, TabelaInfoProcJud, TabelaIdeAdv, TabelaInfoPgtoExt}

    Public Sub SalvaGridR4020IdePgto(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), TabelaIdePgto, ID, Grid, {"Sequencial"}, ColunasIdePgto, Usuario)
    End Sub

    ''' <summary>Deletes the payment with its payment details and all kept under them.</summary>
    Public Sub ExcluiRegistrosIDR4020IdePgto(ByVal Sequencial As String)
        For Each Filha As String In TabelasDoInfoPgto.Concat({TabelaInfoPgto})
            ReinfGrade.Exclui(Base(), Filha, ID, {SeqIdePgto}, {Sequencial})
        Next
        SQL = ReinfGrade.Exclui(Base(), TabelaIdePgto, ID, {"Sequencial"}, {Sequencial})
    End Sub

    ''' <summary>The payment details of one payment into DataSetInfoPgto.</summary>
    Public Sub BuscaRegistrosIDR4020InfoPgto(ByVal Sequencial_idePgto As String)
        DataSetInfoPgto = ReinfGrade.Busca(Base(), TabelaInfoPgto, ID, {SeqIdePgto}, {Sequencial_idePgto})
    End Sub

    Public Sub SalvaGridR4020InfoPgto(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), TabelaInfoPgto, ID, Grid, {SeqIdePgto, "Sequencial"}, ColunasInfoPgto, Usuario)
    End Sub

    ''' <summary>Deletes the payment detail with its retentions, processes, lawyers and payment abroad.</summary>
    Public Sub ExcluiRegistrosIDR4020InfoPgto(ByVal Sequencial_idePgto As String, ByVal Sequencial As String)
        For Each Filha As String In TabelasDoInfoPgto
            ReinfGrade.Exclui(Base(), Filha, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial})
        Next
        SQL = ReinfGrade.Exclui(Base(), TabelaInfoPgto, ID, {SeqIdePgto, "Sequencial"}, {Sequencial_idePgto, Sequencial})
    End Sub

    ''' <summary>What is kept under one payment detail: retentions, processes, court process, lawyers, payment abroad.</summary>
    Public Sub BuscaRegistrosIDR4020SecoesInfoPgto(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        Dim Chaves() As String = {SeqIdePgto, SeqInfoPgto}
        Dim Valores() As Object = {Sequencial_idePgto, Sequencial_infoPgto}
        DataSetRetencoes = New DataSet
        DataSetRetencoes.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaRetencoes & " WHERE ID = ? AND " & SeqIdePgto & " = ? AND " & SeqInfoPgto & " = ?",
                                                         ID.Trim, Sequencial_idePgto, Sequencial_infoPgto))
        DataSetInfoProcRet = ReinfGrade.Busca(Base(), TabelaInfoProcRet, ID, Chaves, Valores)
        DataSetInfoProcJud = New DataSet
        DataSetInfoProcJud.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaInfoProcJud & " WHERE ID = ? AND " & SeqIdePgto & " = ? AND " & SeqInfoPgto & " = ?",
                                                           ID.Trim, Sequencial_idePgto, Sequencial_infoPgto))
        DataSetIdeAdv = ReinfGrade.Busca(Base(), TabelaIdeAdv, ID, Chaves, Valores)
        DataSetInfoPgtoExt = New DataSet
        DataSetInfoPgtoExt.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaInfoPgtoExt & " WHERE ID = ? AND " & SeqIdePgto & " = ? AND " & SeqInfoPgto & " = ?",
                                                           ID.Trim, Sequencial_idePgto, Sequencial_infoPgto))
    End Sub

    ''' <summary>The court processes, lawyers and payments abroad of the whole event (for GeraR4020XML).</summary>
    Private Sub BuscaSecoesEvento()
        DataSetInfoProcJud = New DataSet
        DataSetInfoProcJud.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaInfoProcJud & " WHERE ID = ?", ID.Trim))
        DataSetIdeAdv = ReinfGrade.Busca(Base(), TabelaIdeAdv, ID, {}, {})
        DataSetInfoPgtoExt = New DataSet
        DataSetInfoPgtoExt.Tables.Add(ReinfComum.Consultar(Base(), "SELECT * FROM " & TabelaInfoPgtoExt & " WHERE ID = ?", ID.Trim))
    End Sub

    Public Sub SalvaGridR4020IdeAdv(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), TabelaIdeAdv, ID, Grid, {SeqIdePgto, SeqInfoPgto, "Sequencial"}, ColunasIdeAdv, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4020IdeAdv(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), TabelaIdeAdv, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial"}, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    ''' <summary>Keeps the payment abroad of the payment detail (values in the order of its columns: indNIF ... telef).</summary>
    Public Sub SalvaR4020InfoPgtoExt(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Valores() As Object)
        SQL = ReinfGrade.SalvaLinha(Base(), TabelaInfoPgtoExt, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto}, ColunasInfoPgtoExt, Valores, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4020InfoPgtoExt(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        SQL = ReinfGrade.Exclui(Base(), TabelaInfoPgtoExt, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    ''' <summary>
    ''' The groups of the layout that close an infoPgto: infoProcJud (with despProcJud and its
    ''' lawyers) and infoPgtoExt (with endExt), from the rows kept under the payment detail.
    ''' </summary>
    Friend Sub SecoesInfoPgtoXML(ByVal ns As XNamespace, ByVal infoPgto As XElement, ByVal Valores() As String)
        Dim Chaves() As String = {SeqIdePgto, SeqInfoPgto}
        For Each j As DataRow In ReinfGrade.Filhas(DataSetInfoProcJud, Chaves, Valores).Take(1)
            Dim Desp As New XElement(ns + "despProcJud",
                                     ReinfGrade.ValorObr(ns + "vlrDespCustas", ReinfComum.Campo(j, "vlrDespCustas")),
                                     ReinfGrade.ValorObr(ns + "vlrDespAdvogados", ReinfComum.Campo(j, "vlrDespAdvogados")))
            For Each a As DataRow In ReinfGrade.Filhas(DataSetIdeAdv, Chaves, Valores)
                Desp.Add(New XElement(ns + "ideAdv",
                                      ReinfComum.Obr(ns + "tpInscAdv", ReinfComum.Campo(a, "tpInscAdv")),
                                      ReinfComum.Obr(ns + "nrInscAdv", ReinfComum.SoDigitos(ReinfComum.Campo(a, "nrInscAdv"))),
                                      ReinfGrade.ValorOpc(ns + "vlrAdv", ReinfComum.Campo(a, "vlrAdv"))))
            Next
            Dim SemDespesa As Boolean = Desp.Elements(ns + "ideAdv").Count = 0 AndAlso
                ReinfComum.ValorLayout(ReinfComum.Campo(j, "vlrDespCustas")) & ReinfComum.ValorLayout(ReinfComum.Campo(j, "vlrDespAdvogados")) = ""
            infoPgto.Add(New XElement(ns + "infoProcJud",
                                      ReinfComum.Obr(ns + "nrProc", ReinfComum.Campo(j, "nrProc")),
                                      ReinfComum.Obr(ns + "indOrigRec", ReinfComum.Campo(j, "indOrigRec")),
                                      ReinfComum.Opc(ns + "cnpjOrigRecurso", ReinfComum.SoDigitos(ReinfComum.Campo(j, "cnpjOrigRecurso"))),
                                      ReinfComum.Opc(ns + "desc", ReinfComum.Campo(j, "desc")),
                                      If(SemDespesa, Nothing, Desp)))
        Next
        For Each x As DataRow In ReinfGrade.Filhas(DataSetInfoPgtoExt, Chaves, Valores).Take(1)
            Dim endExt As New XElement(ns + "endExt", ColunasInfoPgtoExt.Skip(4).Select(Function(c) ReinfComum.Opc(ns + c, ReinfComum.Campo(x, c))))
            infoPgto.Add(New XElement(ns + "infoPgtoExt",
                                      ReinfComum.Obr(ns + "indNIF", ReinfComum.Campo(x, "indNIF")),
                                      ReinfComum.Opc(ns + "nifBenef", ReinfComum.Campo(x, "nifBenef")),
                                      ReinfComum.Obr(ns + "relFontPg", ReinfComum.Campo(x, "relFontPg")),
                                      ReinfComum.Obr(ns + "frmTribut", ReinfComum.Campo(x, "frmTribut")),
                                      If(endExt.HasElements, endExt, Nothing)))
        Next
    End Sub

End Class
