Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Windows.Forms
Imports System.Windows.Forms.Application
Imports Funcoes
Imports System.Windows.Forms.VisualStyles
Imports System.Windows
Imports Application = System.Windows.Forms.Application
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            If Me.Acao = "I" Then
                ProgressBar1.Maximum = dtgCenario.RowCount
                Application.DoEvents()

                For i = 0 To (dtgCenario.RowCount - 1)

                    If dtgCenario.Rows(i).Cells("CarregaComboConsultarProtocolo").Value = "S" Then
                        If dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim = dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim Then
                            MsgBox("Não é Possível Salvar Para Consultar Protocolo Dentro do Estado.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                            Exit Sub
                        End If
                    End If
                Next

                For i = 0 To (dtgCenario.RowCount - 1)

                    ProgressBar1.Value = i

                    SQL = " DELETE FROM EFDMatrizCenarios"
                    SQL += " WHERE IDCenario =" & aspas(dtgCenario.Rows(i).Cells("IDCenario").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "Insert EFDMatrizCenarios ("
                    SQL += "IDCenario,"
                    SQL += "Operacao,"
                    SQL += "EmitUF,"
                    SQL += "EmitRegEsp,"
                    SQL += "EmitAtiv,"
                    SQL += "EmitSNAC,"
                    SQL += "Destinacao,"
                    SQL += "DestUF,"
                    SQL += "DestAtiv,"
                    SQL += "DestSNAC,"
                    SQL += "DestRegEsp,"
                    SQL += "ProdutoImp,"
                    SQL += "Trib4Perc,"
                    SQL += "IDFormulaICMS,"
                    SQL += "CST,"
                    SQL += "pICMS,"
                    SQL += "pFCP,"
                    SQL += "pRedBC,"
                    SQL += "pMVAST,"
                    SQL += "pICMSST,"
                    SQL += "pFCPST,"
                    SQL += "pRedBCST,"
                    SQL += "CFOP,"
                    SQL += "pRedBCEfetiva,"
                    SQL += "pAliqICMSEfetiva,"
                    SQL += "ConsultarProtocolo,"
                    SQL += "VigenciaAlteracao"
                    SQL += ",pICMSUFDest"
                    SQL += ") Values ("
                    SQL += aspas(dtgCenario.Rows(i).Cells("IDCenario").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Operacao").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitRegEsp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitSNAC").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Destinacao").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestAtiv").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestSNAC").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestRegEsp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("ProdutoImp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Trib4Perc").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("IDFormulaICMS").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_CST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_Aliquota").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_FCP").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_Reducao").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_IVA").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_AliquotaST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_FCPST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_ReducaoST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("CFOP").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pRedBCEfetiva").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pAliqICMSEfetiva").Value) & ","
                    SQL += aspas(Mid(Convert.ToString(dtgCenario.Rows(i).Cells("c_ConsultarProtocolo").Value), 1, 1)) & ","
                    SQL += " GETDATE(),"
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pICMSUFDest").Value)
                    SQL += ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                Next
            ElseIf Me.Acao = "N" Then
                ProgressBar1.Maximum = dtgCenario.RowCount
                Application.DoEvents()

                For i = 0 To (dtgCenario.RowCount - 1)

                    If dtgCenario.Rows(i).Cells("c_ConsultarProtocolo").Value = "Sim" Then
                        If dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim = dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim Then
                            MsgBox("Não é Possível Salvar Para Consultar Protocolo Dentro do Estado.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                            Exit Sub
                        End If
                    End If

                    ProgressBar1.Value = i

                    SQL = "Insert EFDMatrizCenarios ("
                    SQL += "IDCenario,"
                    SQL += "Operacao,"
                    SQL += "EmitUF,"
                    SQL += "EmitRegEsp,"
                    SQL += "EmitAtiv,"
                    SQL += "EmitSNAC,"
                    SQL += "Destinacao,"
                    SQL += "DestUF,"
                    SQL += "DestAtiv,"
                    SQL += "DestSNAC,"
                    SQL += "DestRegEsp,"
                    SQL += "ProdutoImp,"
                    SQL += "Trib4Perc,"
                    SQL += "IDFormulaICMS,"
                    SQL += "CST,"
                    SQL += "pICMS,"
                    SQL += "pFCP,"
                    SQL += "pRedBC,"
                    SQL += "pMVAST,"
                    SQL += "pICMSST,"
                    SQL += "pFCPST,"
                    SQL += "pRedBCST,"
                    SQL += "CFOP,"
                    SQL += "pRedBCEfetiva,"
                    SQL += "pAliqICMSEfetiva,"
                    SQL += "ConsultarProtocolo,"
                    SQL += "VigenciaAlteracao"
                    SQL += ",pICMSUFDest"
                    SQL += ") Values ("
                    SQL += aspas(dtgCenario.Rows(i).Cells("IDCenario").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Operacao").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitRegEsp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitAtiv").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("EmitSNAC").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Destinacao").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestAtiv").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestSNAC").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("DestRegEsp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("ProdutoImp").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("Trib4Perc").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("IDFormulaICMS").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_CST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_Aliquota").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_FCP").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_Reducao").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_IVA").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_AliquotaST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_FCPST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_ReducaoST").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("CFOP").Value.ToString.Trim) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pRedBCEfetiva").Value) & ","
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pAliqICMSEfetiva").Value) & ","
                    SQL += aspas(Mid(Convert.ToString(dtgCenario.Rows(i).Cells("c_ConsultarProtocolo").Value), 1, 1)) & ","
                    SQL += " GETDATE(),"
                    SQL += aspas(dtgCenario.Rows(i).Cells("c_pICMSUFDest").Value)
                    SQL += ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next
            Else
                ProgressBar1.Maximum = dtgCenario.RowCount
                Application.DoEvents()

                For i = 0 To (dtgCenario.RowCount - 1)

                    If dtgCenario.Rows(i).Cells("c_ConsultarProtocolo").Value = "Sim" Then
                        If dtgCenario.Rows(i).Cells("EmitUF").Value.ToString.Trim = dtgCenario.Rows(i).Cells("DestUF").Value.ToString.Trim Then
                            MsgBox("Não é Possível Salvar Para Consultar Protocolo Dentro do Estado.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                            Exit Sub
                        End If
                    End If

                    ProgressBar1.Value = i

                    SQL = "UPDATE EFDMatrizCenarios SET "
                    SQL += "IDFormulaICMS =" & aspas(dtgCenario.Rows(i).Cells("IDFormulaICMS").Value.ToString.Trim) & ","
                    SQL += "CST =" & aspas(dtgCenario.Rows(i).Cells("c_CST").Value) & ","
                    SQL += "pICMS =" & aspas(dtgCenario.Rows(i).Cells("c_Aliquota").Value) & ","
                    SQL += "pFCP =" & aspas(dtgCenario.Rows(i).Cells("c_FCP").Value) & ","
                    SQL += "pRedBC =" & aspas(dtgCenario.Rows(i).Cells("c_Reducao").Value) & ","
                    SQL += "pMVAST =" & aspas(dtgCenario.Rows(i).Cells("c_IVA").Value) & ","
                    SQL += "pICMSST =" & aspas(dtgCenario.Rows(i).Cells("c_AliquotaST").Value) & ","
                    SQL += "pFCPST =" & aspas(dtgCenario.Rows(i).Cells("c_FCPST").Value) & ","
                    SQL += "pRedBCST =" & aspas(dtgCenario.Rows(i).Cells("c_ReducaoST").Value) & ","
                    SQL += "pRedBCEfetiva =" & aspas(dtgCenario.Rows(i).Cells("c_pRedBCEfetiva").Value) & ","
                    SQL += "pAliqICMSEfetiva =" & aspas(dtgCenario.Rows(i).Cells("c_pAliqICMSEfetiva").Value) & ","
                    SQL += "CFOP =" & aspas(dtgCenario.Rows(i).Cells("CFOP").Value.ToString.Trim) & ","
                    SQL += "ConsultarProtocolo =" & aspas(Mid(Convert.ToString(dtgCenario.Rows(i).Cells("c_ConsultarProtocolo").Value), 1, 1)) & ","
                    SQL += "VigenciaAlteracao = GETDATE(),"
                    SQL += "pICMSUFDest =" & aspas(dtgCenario.Rows(i).Cells("c_pICMSUFDest").Value)
                    SQL += "WHERE IDCenario =" & aspas(dtgCenario.Rows(i).Cells("IDCenario").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next
            End If

            txtReferencial.Text = ""

            MsgBox("Operação realizada com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ProgressBar1.Value = 0
            btnRefresh_Click(sender, e)
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ProgressBar1.Value = 0
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

End Class
