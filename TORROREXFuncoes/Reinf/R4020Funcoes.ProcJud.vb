''' <summary>
''' More of R4020Funcoes, for the R-4020 screen's judicial-decision group: the infoProcJud of an
''' infoPgto kept in R4020REINFInfoProcJud under the event ID and the two sequentials.
''' </summary>
Partial Public Class R4020Funcoes

    Public infoProcJud_nrProc As String = ""
    Public infoProcJud_indOrigRec As String = ""
    Public infoProcJud_cnpjOrigRecurso As String = ""
    Public infoProcJud_desc As String = ""
    Public infoProcJud_vlrDespCustas As String = ""
    Public infoProcJud_vlrDespAdvogados As String = ""

    Private Const TabelaInfoProcJud As String = "R4020REINFInfoProcJud"
    Private Shared ReadOnly ColunasInfoProcJud() As String = {"nrProc", "indOrigRec", "cnpjOrigRecurso", "desc", "vlrDespCustas", "vlrDespAdvogados"}

    ''' <summary>
    ''' Keeps the infoProcJud_* fields as the infoProcJud of the infoPgto; with every value empty
    ''' the infoPgto is left without one.
    ''' </summary>
    Public Sub SalvaR4020InfoProcJud(ByVal Sequencial_idePgto As String, ByVal Sequencial_infoPgto As String)
        Dim Valores() As Object = {infoProcJud_nrProc, infoProcJud_indOrigRec, infoProcJud_cnpjOrigRecurso, infoProcJud_desc,
                                   infoProcJud_vlrDespCustas, infoProcJud_vlrDespAdvogados}
        If Valores.All(Function(v) v Is Nothing OrElse v.ToString.Trim = "") Then
            SQL = ReinfGrade.Exclui(Base(), TabelaInfoProcJud, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto})
        Else
            SQL = ReinfGrade.SalvaLinha(Base(), TabelaInfoProcJud, ID, {SeqIdePgto, SeqInfoPgto}, {Sequencial_idePgto, Sequencial_infoPgto}, ColunasInfoProcJud, Valores, Usuario)
        End If
    End Sub

End Class
