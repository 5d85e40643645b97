''' <summary>
''' The PIS/COFINS assessment of the SPED base the screen works in (TSPED "S": the TSPED base of
''' the inbox). The adjustments screen (frmRFDM220M620) creates it as it loads.
''' </summary>
Public Class PisCofins

    Public ReadOnly TSPED As String

    Public Sub New(ByVal TSPED As String)
        Me.TSPED = If(TSPED, "")
    End Sub

    ''' <summary>Fills the combo with the credit type codes of table 4.3.6 ("101-..."); with ComItemEmBranco, an empty item first.</summary>
    Public Sub CriaTabela_CodCred(ByVal Combo As ComboBox, ByVal ComItemEmBranco As Boolean)
        TORROREXFuncoes.TORROREXMonitorFuncoes.CriaTabela_436(Combo, ComItemEmBranco)
    End Sub

    ''' <summary>
    ''' Saves the month's assessment of the company: for each credit code of the grid, the part of
    ''' the month's own credit deducted (ValorEfetivoUtilizado_pis/_cofins into VL_CRED_DESC of
    ''' M100/M500, the rest of VL_CRED_DISP into SLD_CRED), then the contribution totals of M200
    ''' (PIS) and M600 (COFINS). False when a write failed (the error is shown).
    ''' </summary>
    Public Function SalvarApuracaoMes(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal dtg As DataGridView,
                                      ByVal PIS_VL_TOT_CRED_DESC_ANT As String, ByVal PIS_VL_TOT_CRED_DESC As String, ByVal PIS_VL_TOT_CONT_NC_DEV As String,
                                      ByVal PIS_VL_CONT_NC_REC As String, ByVal PIS_VL_CONT_CUM_REC As String, ByVal PIS_VL_TOT_CONT_REC As String,
                                      ByVal COFINS_VL_TOT_CRED_DESC_ANT As String, ByVal COFINS_VL_TOT_CRED_DESC As String, ByVal COFINS_VL_TOT_CONT_NC_DEV As String,
                                      ByVal COFINS_VL_CONT_NC_REC As String, ByVal COFINS_VL_CONT_CUM_REC As String, ByVal COFINS_VL_TOT_CONT_REC As String) As Boolean
        Dim Chave As String = " WHERE CaixaEntradaMatriz = ? AND Ano = ? AND Mes = ?"
        For Each Linha As DataGridViewRow In dtg.Rows
            If Linha.IsNewRow Then Continue For
            For Each Registro As String() In {New String() {"M100", "_pis"}, New String() {"M500", "_cofins"}}
                Dim Utilizado As Decimal = PisCofins3.Valor(Linha.Cells("ValorEfetivoUtilizado" & Registro(1)).Value)
                If Not Executa("UPDATE " & Registro(0) & " SET VL_CRED_DESC = ?, SLD_CRED = VL_CRED_DISP - ?" & Chave & " AND COD_CRED = ?",
                               {Utilizado, Utilizado, CaixaEntradaMatriz, Ano, Mes, If(Linha.Cells("COD_CRED").Value, "").ToString.Trim}) Then Return False
            Next
        Next
        Dim Totais As String = " SET VL_TOT_CRED_DESC_ANT = ?, VL_TOT_CRED_DESC = ?, VL_TOT_CONT_NC_DEV = ?, VL_CONT_NC_REC = ?, VL_CONT_CUM_REC = ?, VL_TOT_CONT_REC = ?" & Chave
        Return Executa("UPDATE M200" & Totais, {PisCofins3.Valor(PIS_VL_TOT_CRED_DESC_ANT), PisCofins3.Valor(PIS_VL_TOT_CRED_DESC), PisCofins3.Valor(PIS_VL_TOT_CONT_NC_DEV),
                                               PisCofins3.Valor(PIS_VL_CONT_NC_REC), PisCofins3.Valor(PIS_VL_CONT_CUM_REC), PisCofins3.Valor(PIS_VL_TOT_CONT_REC), CaixaEntradaMatriz, Ano, Mes}) AndAlso
               Executa("UPDATE M600" & Totais, {PisCofins3.Valor(COFINS_VL_TOT_CRED_DESC_ANT), PisCofins3.Valor(COFINS_VL_TOT_CRED_DESC), PisCofins3.Valor(COFINS_VL_TOT_CONT_NC_DEV),
                                               PisCofins3.Valor(COFINS_VL_CONT_NC_REC), PisCofins3.Valor(COFINS_VL_CONT_CUM_REC), PisCofins3.Valor(COFINS_VL_TOT_CONT_REC), CaixaEntradaMatriz, Ano, Mes})
    End Function

    ''' <summary>Runs a write with its values bound in order; a database error is shown and gives False.</summary>
    Private Shared Function Executa(ByVal SQL As String, ByVal Valores As Object()) As Boolean
        Try
            Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
                Using Comando As New OleDb.OleDbCommand(SQL, Conexao)
                    For Each Valor As Object In Valores
                        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count, If(Valor, CObj("")))
                    Next
                    Conexao.Open()
                    Comando.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        Return False
    End Function

End Class
