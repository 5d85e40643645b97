''' <summary>
''' The R-4010 screen of 002 (R4010) also keeps, through this class, the deductions suspended by a
''' process with their pension beneficiaries, the accumulated income (infoRRA) and the court
''' process (infoProcJud) of a payment with their lawyers, and the dependants of a health plan
''' operator with their reimbursements, each in its table R4010REINF&lt;Grupo&gt; under the event ID.
''' </summary>
Partial Public Class R4010Funcoes

    Public DataSetDedSuspBenefPen As New DataSet
    Public DataSetInfoReembDep As New DataSet

    Private Shared ReadOnly DedSuspBenefPen As New Grupo("DedSuspBenefPen", {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet", "Sequencial_dedSusp", "Sequencial"}, {"cpfDep", "vlrDepenSusp"})
    Private Shared ReadOnly InfoReembDep As New Grupo("InfoReembDep", {"Sequencial_ideOpSaude", "Sequencial_infoDependPl", "Sequencial"}, {"tpInsc", "nrInsc", "vlrReemb", "vlrReembAnt"})

    Public Sub SalvaGridR4010DedSusp(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), DedSusp.Tabela, ID, Grid, DedSusp.Chaves, DedSusp.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the suspended deduction with its beneficiaries.</summary>
    Public Sub ExcluiRegistrosIDR4010DedSusp(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_infoProcRet As String, ByVal Sequencial As String)
        ReinfGrade.Exclui(Base(), DedSuspBenefPen.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet", "Sequencial_dedSusp"},
                          {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_infoProcRet, Sequencial})
        SQL = ReinfGrade.Exclui(Base(), DedSusp.Tabela, ID, DedSusp.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_infoProcRet, Sequencial})
    End Sub

    Public Sub SalvaGridR4010DedSuspBenefPen(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), DedSuspBenefPen.Tabela, ID, Grid, DedSuspBenefPen.Chaves, DedSuspBenefPen.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010DedSuspBenefPen(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_infoProcRet As String,
                                                     ByVal Sequencial_dedSusp As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), DedSuspBenefPen.Tabela, ID, DedSuspBenefPen.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_infoProcRet, Sequencial_dedSusp, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010DedSuspBenefPen(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial_infoProcRet As String, ByVal Sequencial_dedSusp As String)
        DataSetDedSuspBenefPen = ReinfGrade.Busca(Base(), DedSuspBenefPen.Tabela, ID, {SeqIdePgto, SeqInfoPgto, "Sequencial_infoProcRet", "Sequencial_dedSusp"},
                                                  {Sequencial_idePgto, Sequencial_infoPgto, Sequencial_infoProcRet, Sequencial_dedSusp})
    End Sub

    ''' <summary>Keeps the accumulated income of the payment (values in the order of its columns: tpProcRRA ... vlrDespAdvogados).</summary>
    Public Sub SalvaR4010InfoRRA(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Valores() As Object)
        SQL = ReinfGrade.SalvaLinha(Base(), InfoRRA.Tabela, ID, InfoRRA.Chaves, {Sequencial_idePgto, Sequencial_infoPgto}, InfoRRA.Colunas, Valores, Usuario)
    End Sub

    ''' <summary>Deletes the accumulated income of the payment with its lawyers.</summary>
    Public Sub ExcluiRegistrosIDR4010InfoRRA(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        ReinfGrade.Exclui(Base(), InfoRRAIdeAdv.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
        SQL = ReinfGrade.Exclui(Base(), InfoRRA.Tabela, ID, InfoRRA.Chaves, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub SalvaGridR4010InfoRRAIdeAdv(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoRRAIdeAdv.Tabela, ID, Grid, InfoRRAIdeAdv.Chaves, InfoRRAIdeAdv.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010InfoRRAIdeAdv(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), InfoRRAIdeAdv.Tabela, ID, InfoRRAIdeAdv.Chaves, {Sequencial_idePgto, Sequencial_infoPgto, Sequencial})
    End Sub

    ''' <summary>Keeps the court process of the payment (values in the order of its columns: nrProc ... vlrDespAdvogados).</summary>
    Public Sub SalvaR4010InfoProcJud(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String, ByVal Valores() As Object)
        SQL = ReinfGrade.SalvaLinha(Base(), InfoProcJud.Tabela, ID, InfoProcJud.Chaves, {Sequencial_idePgto, Sequencial_infoPgto}, InfoProcJud.Colunas, Valores, Usuario)
    End Sub

    ''' <summary>Deletes the court process of the payment with its lawyers.</summary>
    Public Sub ExcluiRegistrosIDR4010InfoProcJud(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        ReinfGrade.Exclui(Base(), InfoProcJudIdeAdv.Tabela, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
        SQL = ReinfGrade.Exclui(Base(), InfoProcJud.Tabela, ID, InfoProcJud.Chaves, {Sequencial_idePgto, Sequencial_infoPgto})
    End Sub

    Public Sub SalvaGridR4010InfoDependPl(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoDependPl.Tabela, ID, Grid, InfoDependPl.Chaves, InfoDependPl.Colunas, Usuario)
    End Sub

    ''' <summary>Deletes the dependant of the health plan with its reimbursements.</summary>
    Public Sub ExcluiRegistrosIDR4010InfoDependPl(ByVal Sequencial_ideOpSaude As String, ByVal Sequencial As String)
        ReinfGrade.Exclui(Base(), InfoReembDep.Tabela, ID, {"Sequencial_ideOpSaude", "Sequencial_infoDependPl"}, {Sequencial_ideOpSaude, Sequencial})
        SQL = ReinfGrade.Exclui(Base(), InfoDependPl.Tabela, ID, InfoDependPl.Chaves, {Sequencial_ideOpSaude, Sequencial})
    End Sub

    Public Sub SalvaGridR4010InfoReembDep(ByVal Grid As DataGridView)
        SQL = ReinfGrade.SalvaGrid(Base(), InfoReembDep.Tabela, ID, Grid, InfoReembDep.Chaves, InfoReembDep.Colunas, Usuario)
    End Sub

    Public Sub ExcluiRegistrosIDR4010InfoReembDep(ByVal Sequencial_ideOpSaude As String, ByVal Sequencial_infoDependPl As String, ByVal Sequencial As String)
        SQL = ReinfGrade.Exclui(Base(), InfoReembDep.Tabela, ID, InfoReembDep.Chaves, {Sequencial_ideOpSaude, Sequencial_infoDependPl, Sequencial})
    End Sub

    Public Sub BuscaRegistrosIDR4010InfoReembDep(ByVal Sequencial_ideOpSaude As String, ByVal Sequencial_infoDependPl As String)
        DataSetInfoReembDep = ReinfGrade.Busca(Base(), InfoReembDep.Tabela, ID, {"Sequencial_ideOpSaude", "Sequencial_infoDependPl"}, {Sequencial_ideOpSaude, Sequencial_infoDependPl})
    End Sub

End Class
