Imports System
Imports System.Math
Imports System.String
Imports System.Decimal
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Principal
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvarExp_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarExp.Click
        Try
            btnSalvarExp.Enabled = False
            DataGridView5.Enabled = False
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandText = "BEGIN TRANSACTION"
            cmd.ExecuteNonQuery()
            For i As Integer = 0 To DataGridView5.Rows.Count - 1
                If Acao = "M" Then
                    DataGridView5.FirstDisplayedScrollingRowIndex = i
                    Application.DoEvents()

                    SQL = " Delete from EFDMatrizProtocolosProdutosUF"
                    SQL &= " Where Protocolo = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString)
                    SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                    SQL &= " AND Produto = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString)
                    SQL &= " AND VigenciaInicioProduto = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                    SQL &= " AND UFOrigem = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString)
                    SQL &= " AND UFDestino = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString)
                    SQL &= " AND VigenciaInicioUF = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
                    SQL &= " AND TipoAcordo = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "Insert EFDMatrizProtocolosProdutosUF ("
                    SQL &= "Protocolo,"
                    SQL &= "VigenciaInicio,"
                    SQL &= "UFOrigem,"
                    SQL &= "UFDestino,"
                    SQL &= "VigenciaInicioUF,"
                    SQL &= "Produto,"
                    SQL &= "TipoAcordo,"
                    SQL &= "VigenciaInicioProduto,"
                    SQL &= "VigenciaFinalProduto,"
                    SQL &= "SaidaCST0InterEst,"
                    SQL &= "SaidaCST0InterEst_cBenef,"
                    SQL &= "IVAOpeIntInterEsp,"
                    SQL &= "IVAReduzidoOpeIntInterEst,"
                    SQL &= "IVAAjustadoInterEst,"
                    SQL &= "IVAReduzidoAjustadoInterEst,"
                    SQL &= "IVAAjustadoImpVarInterEst,"
                    SQL &= "IVAReduzidoImpInterEst,"
                    SQL &= "IVAAjustado7InterEst,"
                    SQL &= "IVAReduzidoAjustado7InterEst,"
                    SQL &= "SaidaCST2InterEst,"
                    SQL &= "SaidaCST2InterEst_cBenef,"
                    SQL &= "IVAOpeIntAtcInterEst,"
                    SQL &= "IVAReduzidoAtcInterEst,"
                    SQL &= "IVAAjustadoAtcInterEst,"
                    SQL &= "IVAReduzidoAjustadoAtcInterEst,"
                    SQL &= "IVAAjustadoImpAtcInterEst,"
                    SQL &= "IVAReduzidoImpAtcInterEst,"
                    SQL &= "IVAAjustadoAtc7InterEst,"
                    SQL &= "IVAReduzidoAjustadoAtc7InterEst,"
                    SQL &= "SaidaCSTInterEst,"
                    SQL &= "SaidaCSTInterEst_cBenef,"
                    SQL &= "IVAOpeIntVarInterEst,"
                    SQL &= "IVAReduzidoVarInterEst,"
                    SQL &= "IVAAjustadoVarInterEst,"
                    SQL &= "IVAReduzidoAjustadoVarInterEst,"
                    SQL &= "IVAAjustadoImpInterEst,"
                    SQL &= "IVAReduzidoImpVarInterEst,"
                    SQL &= "IVAAjustadoVar7InterEst,"
                    SQL &= "IVAReduzidoAjustadoVar7InterEst"
                    SQL &= ") Values ("
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE") & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE") & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE") & ","
                    SQL &= Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaFinalProduto").Value.ToString.Trim, "S", "DATE") & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim)
                    SQL &= ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                ElseIf Acao = "I" Then
                    DataGridView5.FirstDisplayedScrollingRowIndex = i
                    Application.DoEvents()

                    SQL = "UPDATE EFDMatrizProtocolosProdutosUF SET "
                    SQL &= "SaidaCST0InterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst").Value.ToString.Trim) & ","
                    SQL &= "SaidaCST0InterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= "IVAOpeIntInterEsp =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoOpeIntInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoImpInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","
                    SQL &= "SaidaCST2InterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst").Value.ToString.Trim) & ","
                    SQL &= "SaidaCST2InterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= "IVAOpeIntAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL &= "SaidaCSTInterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst").Value.ToString.Trim) & ","
                    SQL &= "SaidaCSTInterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) & ","
                    SQL &= "IVAOpeIntVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoImpInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                    SQL &= "IVAReduzidoAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim)
                    SQL &= " WHERE Protocolo =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString.Trim)
                    SQL &= " AND VigenciaInicio =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                    SQL &= " AND UFOrigem =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString.Trim)
                    SQL &= " AND UFDestino =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString.Trim)
                    SQL &= " AND VigenciaInicioUF =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE")
                    SQL &= " AND Produto =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString.Trim)
                    SQL &= " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE")
                    SQL &= " AND TipoAcordo =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next
            cmd.CommandText = "COMMIT TRANSACTION"
            cmd.ExecuteNonQuery()
        Catch excecao As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & excecao.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch excecao As Exception
            MsgBox("Mensagem: " & excecao.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            btnSalvarExp.Enabled = True
            DataGridView5.Enabled = True
            If DB.State = ConnectionState.Open Then
                cmd.CommandText = "IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION"
                cmd.ExecuteNonQuery()
                DB.Close()
            End If
        End Try

        btnRefreshExp_Click(sender, e)
        MsgBox("Processamento Efetuado Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

End Class
